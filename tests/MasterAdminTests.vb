Imports System.Reflection

''' <summary>Masters (task, subtask, project, work, holiday, leave, parameter), my profile, change password and the admin screens.</summary>
Public Class MasterAdminTests
    Implements IDisposable

    ''' <summary>Dialogs a test filled in; the program leaves them undisposed, so the test disposes them.</summary>
    Private Shared ReadOnly wo_Dialogs As New List(Of Form)

    ''' <summary>
    ''' Runs once per test, because xUnit builds a fresh instance of the class for each test and
    ''' disposes it afterwards. It disposes every dialog that SaveDialog or the edit-date handler
    ''' registered during that test. The list is Shared, so the Clear below is what keeps a later
    ''' test from disposing the same forms a second time.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each lo_Dialog As Form In wo_Dialogs
            lo_Dialog.Dispose()
        Next
        wo_Dialogs.Clear()
    End Sub

    ''' <summary>Forgets the single-instance screens an earlier test left open, so each menu opens its screen anew.</summary>
    Public Sub New()
        ' Finds the type TimeTracker.ObjectForm in the program's assembly, reached through
        ' frmTask, and walks its public static fields. Because xUnit constructs the class once per
        ' test, this clearing happens before every test. If that type is not found, GetType
        ' returns Nothing and the chained GetFields call throws.
        For Each lo_Field As FieldInfo In GetType(frmTask).Assembly.GetType("TimeTracker.ObjectForm").GetFields(BindingFlags.Public Or BindingFlags.Static)
            ' IsAssignableFrom accepts fields typed as Form or as any form subclass, so each of
            ' those fields is set to Nothing. Fields of any other type are left as they are.
            If GetType(Form).IsAssignableFrom(lo_Field.FieldType) Then lo_Field.SetValue(Nothing, Nothing)
        Next
    End Sub

    ''' <summary>Clicks a row of a grid as a user does (selects it and raises CellClick).</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' A DataGridView throws when CurrentCell is set to a hidden cell, so the first visible
        ' cell of the row is chosen. First throws if the row has no visible cell at all.
        grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        ' Setting CurrentCell does not raise CellClick, and OnCellClick is protected, so it is
        ' invoked through reflection. The screens load the clicked record into their edit fields
        ' from this event; the test proves this where it checks txtDescription right after a
        ' click. The event arguments use the current cell's column index.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row)})
        Pump()
    End Sub

    ''' <summary>Index of the grid row whose column holds that value.</summary>
    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal column As String, ByVal value As Object) As Integer
        ' Both sides go through CStr, so a key passed as Long still matches the cell's value. For
        ' example, CLng(5) and a cell holding 5 both become "5", which is why callers can pass a
        ' CLng enum value for modID. First throws when no row matches, and the test fails at that
        ' point.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Equals(CStr(r.Cells(column).Value), CStr(value))).Index
    End Function

    ''' <summary>
    ''' Runs a scalar query with positional ? parameters, filled in order from values. CInt makes
    ''' the result an Integer, so it compares as the same type as the Integer literals in
    ''' Assert.Equal.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String, ParamArray values As Object()) As Integer
        Return CInt(clsDataStore.Access.GetSingleValue(sql, values))
    End Function

    <Fact>
    Public Sub TaskAddEditDelete()
        OpenMain()
        ' The message log is cleared after OpenMain, so AllMessages holds only the boxes shown
        ' from here on. The StartsWith check at the end of this test depends on that.
        Messages.Clear()
        Dim lo_Form As frmTask = CType(ClickMenu("tsmiTask"), frmTask)
        lo_Form.txtTaskName.Text = "Design"
        lo_Form.txtDescription.Text = "Drawing"
        ' No grid row has been clicked yet, so this save creates a new Task row.
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM Task WHERE tsName = ? AND tsDescription = ?", "Design", "Drawing"))
        ClickRow(lo_Form.grdTask, RowOf(lo_Form.grdTask, "tsName", "Design"))
        Assert.Equal("Drawing", lo_Form.txtDescription.Text)
        ' After the row click the form is editing the existing record, so this save updates it
        ' instead of inserting. The count below of active Design rows drops to zero.
        lo_Form.chkIsActive.Checked = False
        lo_Form.btnSave.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(1) FROM Task WHERE tsName = ? AND tsISActive = ?", "Design", True))
        ClickRow(lo_Form.grdTask, RowOf(lo_Form.grdTask, "tsName", "Design"))
        ' The deletion goes through only if the confirmation box is answered yes; the final count
        ' of zero shows that it was.
        lo_Form.btnDelete.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(1) FROM Task WHERE tsName = ?", "Design"))
        ' The order is fixed: two save confirmations, one for the insert and one for the update,
        ' and then the delete prompt.
        Assert.StartsWith("Record Saved!" & vbCrLf & "Record Saved!" & vbCrLf & "Are you sure", AllMessages())
    End Sub

    <Fact>
    Public Sub TaskNameRequiredUniqueAndInUseTaskNotDeleted()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmTask = CType(ClickMenu("tsmiTask"), frmTask)
        ' With an empty name, Save sets an error-provider message on the name box instead of
        ' writing a row.
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Please enter Task Name", lo_Form.epTask.GetError(lo_Form.txtTaskName))
        ' InsertStatement returns the new row's ID, which the next insert uses to hang a SubTask
        ' under this task so that the task counts as in use.
        Dim ll_ID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName, tsISActive) VALUES (?, ?)", New Object() {"Coding", True})
        clsDataStore.Access.InsertStatement("INSERT INTO SubTask (tsID, stsName) VALUES (?, ?)", New Object() {ll_ID, "Review"})
        ' Rows inserted straight into the database do not appear until the grid is refilled.
        ' Without this call, RowOf below would find no Coding row and throw.
        lo_Form.wp_Fill()
        lo_Form.txtTaskName.Text = "Coding"
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Task Name already exist", lo_Form.epTask.GetError(lo_Form.txtTaskName))
        ClickRow(lo_Form.grdTask, RowOf(lo_Form.grdTask, "tsName", "Coding"))
        ' The delete is refused because of the SubTask row. The count afterwards shows the task
        ' still exists.
        lo_Form.btnDelete.PerformClick()
        Assert.Contains("Task already used in SubTask/TimeSheet/Expense", AllMessages())
        Assert.Equal(1, Count("SELECT COUNT(1) FROM Task WHERE tsID = ?", ll_ID))
    End Sub

    <Fact>
    Public Sub SubTaskAddEditDelete()
        OpenMain()
        Messages.Clear()
        ' cboTask lists tasks, so one must exist before index 0 can be selected below.
        clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName, tsISActive) VALUES (?, ?)", New Object() {"Coding", True})
        Dim lo_Form As frmSubTask = CType(ClickMenu("tsmiSubTask"), frmSubTask)
        ' A single Save sets both errors, so validation checks every field rather than stopping at
        ' the first one that fails.
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Please select the Task", lo_Form.epSubTask.GetError(lo_Form.cboTask))
        Assert.Equal("Please enter Sub Task Name", lo_Form.epSubTask.GetError(lo_Form.txtSubTask))
        lo_Form.cboTask.SelectedIndex = 0
        lo_Form.txtSubTask.Text = "Review"
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM SubTask INNER JOIN Task ON SubTask.tsID = Task.tsID WHERE stsName = ? AND tsName = ?", "Review", "Coding"))
        ClickRow(lo_Form.grdSubTask, RowOf(lo_Form.grdSubTask, "stsName", "Review"))
        ' Clicking a subtask row also selects its parent task in the combo.
        Assert.Equal("Coding", lo_Form.cboTask.Text)
        lo_Form.txtSubTask.Text = "Code review"
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM SubTask WHERE stsName = ?", "Code review"))
        ClickRow(lo_Form.grdSubTask, RowOf(lo_Form.grdSubTask, "stsName", "Code review"))
        lo_Form.btnDelete.PerformClick()
        ' This counts every SubTask row, which is correct here because the test created only one.
        Assert.Equal(0, Count("SELECT COUNT(1) FROM SubTask"))
    End Sub

    <Fact>
    Public Sub LeaveAddEditDeleteAndInUseRefused()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmLeave = CType(ClickMenu("tsmiMLeave"), frmLeave)
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Please enter Leave Name", lo_Form.epLeave.GetError(lo_Form.txtLeaveName))
        lo_Form.txtLeaveName.Text = "Sick"
        lo_Form.nudNoOfDays.Value = 12
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM Leave WHERE lvName = ? AND lvNoOfDays = ?", "Sick", 12))
        ' Entering an existing name again and saving as a new record is rejected by the duplicate
        ' check.
        lo_Form.txtLeaveName.Text = "Sick"
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Leave Name already exist", lo_Form.epLeave.GetError(lo_Form.txtLeaveName))
        ' New clears the edit state, so the following row click starts from a blank form.
        lo_Form.btnNew.PerformClick()
        ClickRow(lo_Form.grdLeave, RowOf(lo_Form.grdLeave, "lvName", "Sick"))
        ' NumericUpDown.Value is a Decimal, so the expected value is written as 12D to keep both
        ' Assert.Equal arguments the same type.
        Assert.Equal(12D, lo_Form.nudNoOfDays.Value)
        lo_Form.nudNoOfDays.Value = 10
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM Leave WHERE lvName = ? AND lvNoOfDays = ?", "Sick", 10))
        ' GetSingleValue returns an Object, which is converted to Long on assignment.
        Dim ll_ID As Long = clsDataStore.Access.GetSingleValue("SELECT lvID FROM Leave WHERE lvName = ?", New Object() {"Sick"})
        ' Linking the leave to the logged-in employee makes it count as in use, so the next delete
        ' is refused.
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeLeave (empID, lvID, elvDays) VALUES (?, ?, ?)", New Object() {gl_EmpID, ll_ID, 5})
        ClickRow(lo_Form.grdLeave, RowOf(lo_Form.grdLeave, "lvName", "Sick"))
        lo_Form.btnDelete.PerformClick()
        Assert.Contains("Leave already used in Employee/Leave Request/TimeSheet", AllMessages())
        ' Once the reference is removed, Delete is pressed again without clicking a row. This
        ' shows the selection survives the refused delete.
        clsDataStore.Access.DeleteStatement("DELETE FROM EmployeeLeave", Nothing)
        lo_Form.btnDelete.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(1) FROM Leave WHERE lvName = ?", "Sick"))
    End Sub

    <Fact>
    Public Sub ParameterAddEditDeleteAndInUseRefused()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmParameter = CType(ClickMenu("tsmiMParameter"), frmParameter)
        lo_Form.cboType.SelectedIndex = 0
        ' SelectedValue is the parent type's ID, and the saved usrChild row is checked against it
        ' through usrpID.
        Dim ll_Type As Long = lo_Form.cboType.SelectedValue
        lo_Form.txtParaName.Text = "Analyst"
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM usrChild WHERE usrcName = ? AND usrpID = ?", "Analyst", ll_Type))
        ClickRow(lo_Form.grdParameter, RowOf(lo_Form.grdParameter, "usrcName", "Analyst"))
        lo_Form.txtParaName.Text = "Senior Analyst"
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM usrChild WHERE usrcName = ?", "Senior Analyst"))
        Dim ll_ID As Long = clsDataStore.Access.GetSingleValue("SELECT usrcID FROM usrChild WHERE usrcName = ?", New Object() {"Senior Analyst"})
        ' Setting the employee's designation to this parameter marks it as used.
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empDesig_usrcID = ? WHERE empID = ?", New Object() {ll_ID, gl_EmpID})
        ClickRow(lo_Form.grdParameter, RowOf(lo_Form.grdParameter, "usrcName", "Senior Analyst"))
        lo_Form.btnDelete.PerformClick()
        Assert.Contains("Parameter already used in Work/Employee/Expense", AllMessages())
        ' The designation is cleared for every employee, not just the current one, so the
        ' parameter is no longer referenced anywhere.
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empDesig_usrcID = 0", Nothing)
        lo_Form.btnDelete.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(1) FROM usrChild WHERE usrcID = ?", ll_ID))
    End Sub

    <Fact>
    Public Sub ParameterListKeepsItsColumnsAfterSaveAndSearch()
        OpenMain()
        Dim lo_Form As frmParameter = CType(ClickMenu("tsmiMParameter"), frmParameter)
        lo_Form.cboType.SelectedIndex = 0
        lo_Form.txtParaName.Text = "Analyst"
        lo_Form.btnSave.PerformClick()
        ' The arrays are compared element by element. Column 0 must be hidden and column 2 must be
        ' headed Parameter Name, both after a save and after a search.
        Assert.Equal({False, True}, {lo_Form.grdParameter.Columns(0).Visible, lo_Form.grdParameter.Columns(2).HeaderText = "Parameter Name"})
        lo_Form.btnSearch.PerformClick()
        Assert.Equal({False, True}, {lo_Form.grdParameter.Columns(0).Visible, lo_Form.grdParameter.Columns(2).HeaderText = "Parameter Name"})
    End Sub

    ''' <summary>Presses the Save button of a dialog's tool strip, queued so the message box it opens is closed by the catcher's next tick.</summary>
    Private Shared Sub SaveDialog(ByVal dialog As Form, Optional ByVal close As Boolean = False)
        ' Registered here so that Dispose frees the dialog at the end of the test.
        wo_Dialogs.Add(dialog)
        ' Only ToolStrips that are direct children of the dialog are searched. First throws if
        ' none of them has an item named btnSave.
        Dim lo_Save As ToolStripItem = dialog.Controls.OfType(Of ToolStrip).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = "btnSave")
        ' The click, and the close when close is True, run together in one queued call on the
        ' dialog's thread. When close is False, the dialog stays open unless its own save handler
        ' closes it.
        dialog.BeginInvoke(New Action(Sub()
                                          lo_Save.PerformClick()
                                          If close Then dialog.Close()
                                      End Sub))
    End Sub

    ''' <summary>Checks the employee of that name in a dialog's employee list (frmTeamMember, frmTaskTMember, frmHolidayEmployee) and saves it.</summary>
    Private Shared Sub AddMember(ByVal dialog As Form, ByVal name As String)
        ' Searching with searchAllChildren True finds the list at any depth. Indexing (0) throws
        ' if the dialog has no clbEmployee.
        Dim lo_List As CheckedListBox = CType(dialog.Controls.Find("clbEmployee", True)(0), CheckedListBox)
        lo_List.SelectedIndex = lo_List.FindStringExact(name)
        ' FindStringExact returns -1 when no item matches. In that case the dialog is closed
        ' without saving, and nothing is added.
        If lo_List.SelectedIndex < 0 Then dialog.Close() : Return
        lo_List.SetItemChecked(lo_List.SelectedIndex, True)
        SaveDialog(dialog)
    End Sub

    <Fact>
    Public Sub ProjectWithTeamAddEditDeleteAndInUseRefused()
        OpenMain()
        Messages.Clear()
        ' The project team is filled through the member dialog that btnAddMember opens. OnForm is
        ' assigned before the click so the handler is in place when that dialog appears.
        Dim lo_Form As frmProject = CType(ClickMenu("tsmiMProject"), frmProject)
        lo_Form.txtProjectName.Text = "Bridge"
        lo_Form.cboProjectManager.SelectedIndex = 0
        OnForm = Sub(f) AddMember(f, "Admin")
        lo_Form.btnAddMember.PerformClick()
        Assert.Equal(1, lo_Form.grdTeam.RowCount)
        lo_Form.btnSave.PerformClick()
        ' The project is found by name and by the logged-in employee as manager. This matches the
        ' manager selected at index 0.
        Dim ll_ID As Long = clsDataStore.Access.GetSingleValue("SELECT PMID FROM Project WHERE PMName = ? AND empID = ?", New Object() {"Bridge", gl_EmpID})
        Assert.Equal(1, Count("SELECT COUNT(1) FROM EmployeeProject WHERE pmID = ? AND empID = ?", ll_ID, gl_EmpID))
        ClickRow(lo_Form.grdProject, RowOf(lo_Form.grdProject, "PMName", "Bridge"))
        Assert.Equal(1, lo_Form.grdTeam.RowCount)
        lo_Form.txtProjectName.Text = "Test project"
        lo_Form.btnSave.PerformClick()
        ' Test project is a project that already exists when the test starts, as the
        ' project-manager test's grid also shows. Renaming Bridge to it is therefore refused.
        Assert.Equal("Project Name already exist", lo_Form.epProject.GetError(lo_Form.txtProjectName))
        lo_Form.txtProjectName.Text = "Bridge"
        ' The end date is compared only when the picker is checked. One day before the start is
        ' refused, and thirty days after it is accepted below.
        lo_Form.dtpEndDate.Checked = True
        lo_Form.dtpEndDate.Value = lo_Form.dtpStartDate.Value.AddDays(-1)
        lo_Form.btnSave.PerformClick()
        Assert.Equal("End Date cannot be less than Start Date", lo_Form.epProject.GetError(lo_Form.dtpEndDate))
        lo_Form.dtpEndDate.Value = lo_Form.dtpStartDate.Value.AddDays(30)
        ' Remove acts on the current row of the team grid, so a cell of row 0 is made current
        ' first.
        lo_Form.grdTeam.CurrentCell = lo_Form.grdTeam.Rows(0).Cells("empName")
        lo_Form.btnRemoveMember.PerformClick()
        lo_Form.btnSave.PerformClick()
        ' That one save both removed the team member and stored the end date.
        Assert.Equal(0, Count("SELECT COUNT(1) FROM EmployeeProject WHERE pmID = ?", ll_ID))
        Assert.Equal(1, Count("SELECT COUNT(1) FROM Project WHERE PMID = ? AND PMEndDate IS NOT NULL", ll_ID))
        ' Work is written in brackets because WORK is a reserved word in some SQL dialects.
        clsDataStore.Access.InsertStatement("INSERT INTO [Work] (WMName, PMId) VALUES (?, ?)", New Object() {"Piers", ll_ID})
        ClickRow(lo_Form.grdProject, RowOf(lo_Form.grdProject, "PMName", "Bridge"))
        lo_Form.btnDelete.PerformClick()
        Assert.Contains("Project already used in Work/TimeSheet/Expense/Adhoc Project", AllMessages())
        ' All Work rows are deleted, which only clears this project's reference because no other
        ' Work rows were created in this test.
        clsDataStore.Access.DeleteStatement("DELETE FROM [Work]", Nothing)
        lo_Form.btnDelete.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(1) FROM Project WHERE PMID = ?", ll_ID))
    End Sub

    <Fact>
    Public Sub ProjectManagerKeepsOnlyHisOwnProjects()
        OpenMain()
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive) VALUES (?, ?)", New Object() {"Other", True})
        ' The project is owned by gl_EmpID + 1, the ID the Other employee inserted just above is
        ' expected to get. That makes this project someone else's.
        clsDataStore.Access.InsertStatement("INSERT INTO Project (PMName, empID, PMIsActive) VALUES (?, ?, ?)", New Object() {"Not mine", gl_EmpID + 1, True})
        ' tsmiPProject opens the same frmProject, but the grid must then list only projects the
        ' user manages, and the manager combo must be locked.
        Dim lo_Form As frmProject = CType(ClickMenu("tsmiPProject"), frmProject)
        Assert.Equal({"Test project"}, lo_Form.grdProject.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("PMName").Value)).ToArray())
        Assert.False(lo_Form.cboProjectManager.Enabled)
        lo_Form.txtProjectName.Text = "Mine"
        ' With the combo disabled, the new project is still saved with the logged-in employee as
        ' its manager.
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM Project WHERE PMName = ? AND empID = ?", "Mine", gl_EmpID))
    End Sub

    <Fact>
    Public Sub WorkAddEditDeleteAndInUseRefused()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmWork = CType(ClickMenu("tsmiMWork"), frmWork)
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Please enter Work Name", lo_Form.epWork.GetError(lo_Form.txtWorkName))
        ' A single Save reports both missing fields.
        Assert.Equal("Please select the Project", lo_Form.epWork.GetError(lo_Form.cboProject))
        lo_Form.txtWorkName.Text = "Survey"
        lo_Form.cboProject.SelectedIndex = 0
        lo_Form.btnSave.PerformClick()
        ' The Work ID is fetched through a join on the project name, because a work name is unique
        ' only within its project.
        Dim ll_ID As Long = clsDataStore.Access.GetSingleValue("SELECT WMID FROM [Work] INNER JOIN Project ON [Work].PMId = Project.PMID WHERE WMName = ? AND PMName = ?", New Object() {"Survey", "Test project"})
        lo_Form.txtWorkName.Text = "Survey"
        lo_Form.cboProject.SelectedIndex = 0
        lo_Form.btnSave.PerformClick()
        ' The same name in the same project is refused.
        Assert.Equal("Work Name already exist in this Project", lo_Form.epWork.GetError(lo_Form.txtWorkName))
        lo_Form.btnNew.PerformClick()
        ClickRow(lo_Form.grdWork, RowOf(lo_Form.grdWork, "WMName", "Survey"))
        ' Clicking a work row also selects its project in the combo.
        Assert.Equal("Test project", lo_Form.cboProject.Text)
        lo_Form.txtDescription.Text = "Site survey"
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM [Work] WHERE WMID = ? AND WMDescription = ?", ll_ID, "Site survey"))
        ' An Expense row pointing at this work marks it as in use.
        clsDataStore.Access.InsertStatement("INSERT INTO Expense (wmID, empID) VALUES (?, ?)", New Object() {ll_ID, gl_EmpID})
        ClickRow(lo_Form.grdWork, RowOf(lo_Form.grdWork, "WMName", "Survey"))
        lo_Form.btnDelete.PerformClick()
        Assert.Contains("Work already used in TimeSheet/Expense", AllMessages())
        clsDataStore.Access.DeleteStatement("DELETE FROM Expense", Nothing)
        lo_Form.btnDelete.PerformClick()
        ' This counts every Work row, which is zero once this test's only one is deleted.
        Assert.Equal(0, Count("SELECT COUNT(1) FROM [Work]"))
    End Sub

    <Fact>
    Public Sub HolidayListWithDatesWeeklyOffsAndEmployees()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmHoliday = CType(ClickMenu("tsmiMHoliday"), frmHoliday)
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Please enter Holiday List Name", lo_Form.epHoliday.GetError(lo_Form.txtHolidayName))
        lo_Form.txtHolidayName.Text = "India 2026"
        ' Each button opens its own dialog, so OnForm is replaced before each click. This handler
        ' fills in one named holiday date.
        OnForm = Sub(f)
                     Dim lo_Date As frmHolidayList = CType(f, frmHolidayList)
                     lo_Date.dtpHolidayDate.Value = #1/26/2026#
                     lo_Date.txtHLName.Text = "Republic Day"
                     SaveDialog(f)
                 End Sub
        lo_Form.btnAddDate.PerformClick()
        ' The range spans two weeks and only Sunday is checked, so it produces two dates. That is
        ' where the count of 2 and the "2 day(s)" message checked below come from.
        OnForm = Sub(f)
                     Dim lo_Off As frmWeeklyOff = CType(f, frmWeeklyOff)
                     lo_Off.dtpFromDate.Value = #1/5/2026#
                     lo_Off.dtpToDate.Value = #1/18/2026#
                     lo_Off.chkSunday.Checked = True
                     lo_Off.txtHlName.Text = "Sunday"
                     SaveDialog(f)
                 End Sub
        lo_Form.btnWeeklyOff.PerformClick()
        OnForm = Sub(f) AddMember(f, "Admin")
        lo_Form.btnAddEmployee.PerformClick()
        ' Three rows means one named date plus two weekly-off dates. The employee added through
        ' the third dialog goes into grdEmployee, not into this grid.
        Assert.Equal(3, lo_Form.grdHolidayList.RowCount)
        lo_Form.btnSave.PerformClick()
        Dim ll_ID As Long = clsDataStore.Access.GetSingleValue("SELECT hlID FROM Holiday WHERE hlName = ?", New Object() {"India 2026"})
        Assert.Equal(2, Count("SELECT COUNT(1) FROM HolidayList WHERE hlID = ? AND hllName = ?", ll_ID, "Sunday"))
        Assert.Equal(1, Count("SELECT COUNT(1) FROM HolidayList WHERE hlID = ? AND hllName = ? AND hllDate = ?", ll_ID, "Republic Day", #1/26/2026#))
        ' Saving the list also stores its ID on the employee's record.
        Assert.Equal(ll_ID, CLng(clsDataStore.Access.GetSingleValue("SELECT hlID FROM Employee WHERE empID = ?", New Object() {gl_EmpID})))
        Assert.Contains("2 day(s) are added in holiday list", AllMessages())

        ClickRow(lo_Form.grdHoliday, RowOf(lo_Form.grdHoliday, "hlName", "India 2026"))
        ' Reopening the list from the grid loads all three dates again.
        Assert.Equal(3, lo_Form.grdHolidayList.RowCount)
        lo_Form.btnDelete.PerformClick()
        ' The delete is refused while an employee still points at this list.
        Assert.Contains("Holiday List already used in Employee/TimeSheet", AllMessages())
        ' Removing the employee and the first date, then saving, leaves two dates and no employee
        ' linked to the list.
        lo_Form.grdEmployee.CurrentCell = lo_Form.grdEmployee.Rows(0).Cells("empName")
        lo_Form.btnRemoveEmployee.PerformClick()
        lo_Form.grdHolidayList.CurrentCell = lo_Form.grdHolidayList.Rows(0).Cells("hllName")
        lo_Form.btnRemoveDate.PerformClick()
        lo_Form.btnSave.PerformClick()
        Assert.Equal(2, Count("SELECT COUNT(1) FROM HolidayList WHERE hlID = ?", ll_ID))
        Assert.Equal(0, Count("SELECT COUNT(1) FROM Employee WHERE hlID = ?", ll_ID))
        ClickRow(lo_Form.grdHoliday, RowOf(lo_Form.grdHoliday, "hlName", "India 2026"))
        ' The counts of zero for both Holiday and HolidayList show that deleting a list also
        ' removes its dates.
        lo_Form.btnDelete.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(1) FROM Holiday"))
        Assert.Equal(0, Count("SELECT COUNT(1) FROM HolidayList"))
    End Sub

    <Fact>
    Public Sub HolidayDateEditedOntoAnotherListedDateIsRefused()
        OpenMain()
        Dim lo_Form As frmHoliday = CType(ClickMenu("tsmiMHoliday"), frmHoliday)
        ' The handler writes the error text here so the assertion can read it after the dialog has
        ' closed.
        Dim ls_Error As String = Nothing
        For Each ld_Date As Date In {#1/26/2026#, #8/15/2026#}
            OnForm = Sub(f)
                         CType(f, frmHolidayList).dtpHolidayDate.Value = ld_Date
                         CType(f, frmHolidayList).txtHLName.Text = "Holiday"
                         SaveDialog(f)
                     End Sub
            lo_Form.btnAddDate.PerformClick()
        Next
        For Each ld_Date As Date In {#1/26/2026#, #8/15/2026#}
            ' Row 1 is edited on both passes of this loop.
            lo_Form.grdHolidayList.CurrentCell = lo_Form.grdHolidayList.Rows(1).Cells("hllName")
            ' A dedicated handler is used instead of SaveDialog because the error must be read
            ' after the click and before the dialog closes.
            OnForm = Sub(f)
                         Dim lo_Date As frmHolidayList = CType(f, frmHolidayList)
                         lo_Date.dtpHolidayDate.Value = ld_Date
                         lo_Date.txtHLName.Text = "Independence Day"
                         wo_Dialogs.Add(f)
                         f.BeginInvoke(New Action(Sub()
                                                      lo_Date.btnSave.PerformClick()
                                                      ls_Error = lo_Date.epHolidayList.GetError(lo_Date.dtpHolidayDate)
                                                      f.Close()
                                                  End Sub))
                     End Sub
            lo_Form.btnEditDate.PerformClick()
            ' On the first pass, row 1 is moved onto the other listed date and refused. On the
            ' second pass, saving row 1 with its own date gives an empty error, so a date does not
            ' clash with itself.
            Assert.Equal(If(ld_Date = #1/26/2026#, "Holiday already added of this date", ""), ls_Error)
        Next
        ' The refused edit left row 1 holding its original date.
        Assert.Equal(#8/15/2026#, CDate(lo_Form.grdHolidayList.Rows(1).Cells("hllDate").Value))
    End Sub

    <Fact>
    Public Sub TaskTeamMembersAreSaved()
        OpenMain()
        Dim lo_Form As frmTask = CType(ClickMenu("tsmiTask"), frmTask)
        lo_Form.txtTaskName.Text = "Testing"
        OnForm = Sub(f) AddMember(f, "Admin")
        lo_Form.btnAddMember.PerformClick()
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT COUNT(1) FROM EmployeeTask INNER JOIN Task ON EmployeeTask.tsID = Task.tsID WHERE tsName = ? AND empID = ?", "Testing", gl_EmpID))
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusesWrongOldThenNewOneLogsIn()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmChangePassword = CType(ClickMenu("tsmiChangePassword"), frmChangePassword)
        lo_Form.btnSave.PerformClick()
        ' Save with every field empty flags the old-password box first.
        Assert.Equal("Plese enter Old Password", lo_Form.errProvider.GetError(lo_Form.txtOldPwd))
        lo_Form.txtOldPwd.Text = "wrong"
        lo_Form.txtNewPwd.Text = "s3cret"
        lo_Form.txtConfirmPwd.Text = "s3cret"
        lo_Form.btnSave.PerformClick()
        ' Equal rather than Contains: a wrong old password shows exactly one message, and nothing
        ' is saved.
        Assert.Equal("Old Password Did Not Match !!!", AllMessages())
        ' The old password is now correct, but the confirmation differs from the new one, so the
        ' save is still refused.
        lo_Form.txtOldPwd.Text = "demo"
        lo_Form.txtConfirmPwd.Text = "other"
        lo_Form.btnSave.PerformClick()
        Assert.Contains("New Password & Confirm Password Did Not Match !!!", AllMessages())
        lo_Form.txtConfirmPwd.Text = "s3cret"
        lo_Form.btnSave.PerformClick()
        Assert.Contains("Record Saved.", AllMessages())
        ' The assertion reads the stored column directly and compares it with the new password.
        Assert.Equal("s3cret", clsDataStore.Access.GetSingleValue("SELECT empPassword FROM Employee WHERE empID = ?", New Object() {gl_EmpID}))

        ' Logs in with the old password and then the new one. Only the new one should succeed.
        For Each ls_Password As String In {"demo", "s3cret"}
            ' gl_EmpID is reset before each attempt, so a failed login leaves it at 0, while a
            ' successful one sets it to 1.
            gl_EmpID = 0
            Dim lo_Login As New frmLogin
            lo_Login.Show()
            lo_Login.txtLogin.Text = "galbetia"
            lo_Login.txtPassword.Text = ls_Password
            lo_Login.btnlogin.PerformClick()
            Pump()
            ' Both sides are Booleans: True = True for the new password, and False = False for the
            ' old one.
            Assert.Equal(ls_Password = "s3cret", gl_EmpID = 1)
        Next
    End Sub

    <Fact>
    Public Sub MyProfileShowsMyDetailsProjectsAndTasks()
        OpenMain()
        ' The Boss employee takes ID gl_EmpID + 1, which the update below sets as the reporting
        ' manager.
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive) VALUES (?, ?)", New Object() {"Boss", True})
        ' InsertStatement returns the new designation's ID, which is stored on the employee in the
        ' next statement.
        Dim ll_Desig As Long = clsDataStore.Access.InsertStatement("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", New Object() {CLng(eUserParent.Designation), "Analyst", True})
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empReportingMngr_empID = ?, empLOB = ?, empLOC = ?, empCC = ?, empDesig_usrcID = ? WHERE empID = ?", New Object() {gl_EmpID + 1, "Sales", "Pune", "C12", ll_Desig, gl_EmpID})
        Dim ll_Task As Long = clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName) VALUES (?)", New Object() {"Coding"})
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeTask (empID, tsID) VALUES (?, ?)", New Object() {gl_EmpID, ll_Task})
        Dim lo_Form As frmMyProfile = CType(ClickMenu("tsmiMyProfile"), frmMyProfile)
        ' Each label shows a looked-up name or a stored field, not an ID: the manager's name and
        ' the designation's name rather than their keys.
        Assert.Equal({"Boss", "Sales", "Pune", "C12", "Analyst"}, {lo_Form.lblRM.Text, lo_Form.lblLB.Text, lo_Form.lblLC.Text, lo_Form.lblC.Text, lo_Form.lblDesing.Text})
        ' A project the user manages is listed with a role suffix after its name.
        Assert.Equal("Test project (Project Manager)", lo_Form.lstProjectList.GetItemText(lo_Form.lstProjectList.Items(0)))
        Assert.Equal("Coding", lo_Form.lstTaskList.GetItemText(lo_Form.lstTaskList.Items(0)))
    End Sub

    <Fact>
    Public Sub MyProfileShowsMyDetailsWithoutAReportingManager()
        OpenMain()
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empLOB = ?, empLOC = ?, empCC = ? WHERE empID = ?", New Object() {"Sales", "Pune", "C12", gl_EmpID})
        Dim lo_Form As frmMyProfile = CType(ClickMenu("tsmiMyProfile"), frmMyProfile)
        ' When no reporting manager is set, the manager label is empty, and the other fields still
        ' show.
        Assert.Equal({"", "Sales", "Pune", "C12"}, {lo_Form.lblRM.Text, lo_Form.lblLB.Text, lo_Form.lblLC.Text, lo_Form.lblC.Text})
    End Sub

    <Fact>
    Public Sub ProfileRightsChangeWhatTheMenusAndScreensAllow()
        OpenMain()
        Dim lo_Form As frmProfileRights = CType(ClickMenu("tsmiProfileRights"), frmProfileRights)
        ' SelectedValue is given as a Long to select the logged-in user's own profile, so the
        ' change below affects the running session.
        lo_Form.cboProfile.SelectedValue = CLng(gl_ProfileID)
        ' The enum value is passed as CLng and matched to the modID cell through RowOf's string
        ' comparison.
        Dim lo_Row As DataGridViewRow = lo_Form.grdRights.Rows(RowOf(lo_Form.grdRights, "modID", CLng(eModules.Organization_Master_Task)))
        lo_Row.Cells("prCanView").Value = False
        lo_Row.Cells("prCanAdd").Value = False
        lo_Form.btnSave.PerformClick()
        ' Neither flag may remain set for this profile and module after saving.
        Assert.Equal(0, Count("SELECT COUNT(1) FROM ProfileRights WHERE profID = ? AND modID = ? AND (prCanView = 1 OR prCanAdd = 1)", gl_ProfileID, CLng(eModules.Organization_Master_Task)))
        ' The menu item turns off right after Save, without reopening the main window.
        Assert.False(CType(ow_Main, frmMainEnterprise).tsmiTask.Enabled)
        ' The menu is disabled, so the screen is opened directly. With Add off, Save is disabled,
        ' while Delete stays enabled because that right was not changed.
        Dim lo_Task As New frmTask
        lo_Task.Show()
        Assert.False(lo_Task.btnSave.Enabled)
        Assert.True(lo_Task.btnDelete.Enabled)
        lo_Task.Close()

        ' The row is looked up again by modID, so the edit reaches the current grid row even if
        ' saving reloaded the grid.
        lo_Row = lo_Form.grdRights.Rows(RowOf(lo_Form.grdRights, "modID", CLng(eModules.Organization_Master_Task)))
        lo_Row.Cells("prCanView").Value = True
        lo_Form.btnSave.PerformClick()
        ' Turning View back on is enough to re-enable the menu item, even though Add stays off.
        Assert.True(CType(ow_Main, frmMainEnterprise).tsmiTask.Enabled)
    End Sub

    <Fact>
    Public Sub ControlPanelSavesBackupAndFtpSettingsAndReadsThemBack()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmControlPanel = CType(ClickMenu("tsmiControlPanel"), frmControlPanel)
        ' The toggle flips both the BackupEnable global and the sscYesNo1 flag of the Backup
        ' settings row.
        lo_Form.tsmiBkEnabled.PerformClick()
        Assert.True(BackupEnable)
        Assert.Equal(1, Count("SELECT COUNT(1) FROM SystemSettingsChild WHERE sspID = ? AND sscYesNo1 = 1", CLng(eSystemSettingsParent.Backup)))
        Dim ls_Path As String = IO.Path.Combine(sl_ApplicationPath, "Backups")
        OnForm = Sub(f)
                     ' The property grid edits the object in SelectedObject, so setting
                     ' Backup_Path on it and then saving stores the new path.
                     CType(CType(f, frmBackupControlPanel).pgBkpSettings.SelectedObject, clsBakup).Backup_Path = ls_Path
                     SaveDialog(f, True)
                 End Sub
        lo_Form.tsmiBkPro.PerformClick()
        ' The path is saved both to the settings table and to the BackupPath global.
        Assert.Equal(ls_Path, clsDataStore.Access.GetSingleValue("SELECT sscText1 FROM SystemSettingsChild WHERE sspID = ?", New Object() {CLng(eSystemSettingsParent.Backup)}))
        Assert.Equal(ls_Path, BackupPath)

        ' This turns the FTP switch on before its properties are edited.
        lo_Form.tsmiEnable.PerformClick()
        OnForm = Sub(f)
                     Dim lo_FTP As clsFTP = CType(CType(f, frmFTPControlPanel).pgFTPSettings.SelectedObject, clsFTP)
                     lo_FTP.FTP_URL = "ftp://127.0.0.1"
                     lo_FTP.FTP_UserID = "tt"
                     lo_FTP.FTP_Password = "pw"
                     SaveDialog(f, True)
                 End Sub
        lo_Form.tsmiProperties.PerformClick()
        Assert.Equal("ftp://127.0.0.1", clsDataStore.Access.GetSingleValue("SELECT sscText1 FROM SystemSettingsChild WHERE sspID = ?", New Object() {CLng(eSystemSettingsParent.AttachmentS)}))
        ' The password column must not hold the typed text as it was entered.
        Assert.NotEqual("pw", clsDataStore.Access.GetSingleValue("SELECT sscText3 FROM SystemSettingsChild WHERE sspID = ?", New Object() {CLng(eSystemSettingsParent.AttachmentS)}))
        ' Exactly these two boxes appear, in this order; the enable toggles show none.
        Assert.Equal("Backup Path saved!" & vbCrLf & "FTP settings saved!", AllMessages())

        Dim lo_Shown As New List(Of String)
        ' Reopens both dialogs to record what they display, then closes them through the queue
        ' without saving.
        OnForm = Sub(f)
                     If TypeOf f Is frmBackupControlPanel Then lo_Shown.Add(CType(CType(f, frmBackupControlPanel).pgBkpSettings.SelectedObject, clsBakup).Backup_Path)
                     If TypeOf f Is frmFTPControlPanel Then
                         Dim lo_FTP As clsFTP = CType(CType(f, frmFTPControlPanel).pgFTPSettings.SelectedObject, clsFTP)
                         lo_Shown.AddRange({lo_FTP.FTP_URL, lo_FTP.FTP_UserID, lo_FTP.FTP_Password})
                     End If
                     f.BeginInvoke(New Action(AddressOf f.Close))
                 End Sub
        lo_Form.tsmiBkPro.PerformClick()
        lo_Form.tsmiProperties.PerformClick()
        ' The password is shown as typed even though it is stored in another form, so it is
        ' converted back when read.
        Assert.Equal({ls_Path, "ftp://127.0.0.1", "tt", "pw"}, lo_Shown.ToArray())
    End Sub

    <Fact>
    Public Sub ControlPanelDisablesAnEnabledFtpSwitch()
        OpenMain()
        ' The database flag and the global are both set to enabled, so the toggle below starts
        ' from the enabled state.
        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscYesNo1 = 1 WHERE sspID = ?", New Object() {CLng(eSystemSettingsParent.AttachmentS)})
        FTPEnable = True
        Dim lo_Form As frmControlPanel = CType(ClickMenu("tsmiControlPanel"), frmControlPanel)
        lo_Form.tsmiEnable.PerformClick()
        Assert.False(FTPEnable)
        ' Disabling writes sscYesNo1 = 0 as well as clearing the global.
        Assert.Equal(1, Count("SELECT COUNT(1) FROM SystemSettingsChild WHERE sspID = ? AND sscYesNo1 = 0", CLng(eSystemSettingsParent.AttachmentS)))
    End Sub

    ''' <summary>Types a file name into the open-file dialog that is showing and presses Open.</summary>
    Private Shared Sub OpenFile(ByVal dialog As Form, ByVal file As String)
        ' The open-file dialog's controls are nested, so the whole tree is collected before
        ' searching.
        Dim lo_All As New List(Of Control)
        Dim lo_Walk As Action(Of Control) = Nothing
        lo_Walk = Sub(c)
                      lo_All.Add(c)
                      For Each lo_Child As Control In c.Controls : lo_Walk(lo_Child) : Next
                  End Sub
        lo_Walk(dialog)
        ' The first combo box of DropDown style is taken as the file-name box. First throws if
        ' there is none.
        lo_All.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        ' The ampersand is removed because the button text may carry a mnemonic marker.
        Dim lo_Open As Button = lo_All.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open")
        ' The click is queued so it runs on the dialog's own thread after the name has been typed.
        dialog.BeginInvoke(New Action(AddressOf lo_Open.PerformClick))
    End Sub

    <Fact>
    Public Sub DataBackupWritesAZipOfTheDatabaseAndRestoreBringsItBack()
        OpenMain()
        Messages.Clear()
        BackupEnable = True
        BackupPath = IO.Path.Combine(sl_ApplicationPath, "Backups")
        IO.Directory.CreateDirectory(BackupPath)
        clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName) VALUES (?)", New Object() {"Kept"})
        ClickMenu("tsmiBackup")
        ' Single requires exactly one .bup file anywhere under the folder, and throws on none or
        ' on several.
        Dim ls_File As String = IO.Directory.GetFiles(BackupPath, "*.bup", IO.SearchOption.AllDirectories).Single()
        Assert.Contains("Backup done Successfully !", AllMessages())
        ' A ZIP file begins with the bytes PK, so this checks the format without unpacking it.
        Assert.Equal("PK", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(ls_File), 0, 2))

        ' The table is changed after the backup, so the restore has something to undo.
        clsDataStore.Access.DeleteStatement("DELETE FROM Task", Nothing)
        clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName) VALUES (?)", New Object() {"Later"})
        OnForm = Sub(f) OpenFile(f, ls_File)
        ClickMenu("tsmiRestore")
        Assert.EndsWith("Data restoration successful. ", AllMessages())
        ' Only Kept remains: the restore replaced the table contents, and the Later row is gone.
        Assert.Equal({"Kept"}, clsDataStore.Access.FillStatement("SELECT tsName FROM Task").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub AttachmentBackupAndRestoreTheDmsFolder()
        OpenMain()
        Messages.Clear()
        BackupEnable = True
        BackupPath = IO.Path.Combine(sl_ApplicationPath, "Backups")
        IO.Directory.CreateDirectory(BackupPath)
        DMSPath = IO.Path.Combine(sl_ApplicationPath, "DMS")
        ' The files live in a nested folder under DMSPath, and the backup is expected to carry the
        ' whole TimeTracker_DMS tree.
        Dim ls_Folder As String = IO.Path.Combine(DMSPath, "TimeTracker_DMS", "Timesheet", "1")
        IO.Directory.CreateDirectory(ls_Folder)
        IO.File.WriteAllText(IO.Path.Combine(ls_Folder, "a.txt"), "first")
        ClickMenu("tsmiAttBackup")
        Dim ls_File As String = IO.Directory.GetFiles(BackupPath, "TimeTracker_DMS_*.bup", IO.SearchOption.AllDirectories).Single()

        ' One file is changed and one is added, so the restore must both revert a file and drop a
        ' file.
        IO.File.WriteAllText(IO.Path.Combine(ls_Folder, "a.txt"), "changed")
        IO.File.WriteAllText(IO.Path.Combine(ls_Folder, "b.txt"), "new")
        OnForm = Sub(f) OpenFile(f, ls_File)
        ClickMenu("tsmiAttRestore")
        Assert.Contains("File restoration successful.", AllMessages())
        Assert.Equal("first", IO.File.ReadAllText(IO.Path.Combine(ls_Folder, "a.txt")))
        ' b.txt is gone, so the restore replaces the folder's contents rather than copying the
        ' files over it.
        Assert.False(IO.File.Exists(IO.Path.Combine(ls_Folder, "b.txt")))

        ' With the whole tree deleted, the restore must also recreate the missing folders.
        IO.Directory.Delete(IO.Path.Combine(DMSPath, "TimeTracker_DMS"), True)
        ClickMenu("tsmiAttRestore")
        ' EndsWith includes the trailing space shown in the message.
        Assert.EndsWith("File restoration successful. ", AllMessages())
        Assert.Equal("first", IO.File.ReadAllText(IO.Path.Combine(ls_Folder, "a.txt")))
    End Sub

    <Fact>
    Public Sub IniSettingsSaveTheDatabasePath()
        OpenMain()
        Messages.Clear()
        Dim ls_Old As String = sl_ApplicationPath
        Dim ls_New As String = IO.Path.Combine(ls_Old, "Moved")
        Dim ls_Shown As String = Nothing
        OnForm = Sub(f)
                     Dim lo_Ini As frmINISettings = CType(f, frmINISettings)
                     ' Records what the dialog shows before the text is replaced, so the assertion
                     ' can check it showed the current application path.
                     ls_Shown = lo_Ini.txtDBPath.Text
                     lo_Ini.txtDBPath.Text = ls_New
                     ' Save is queued so it runs on the dialog's thread once the new path has been
                     ' typed.
                     f.BeginInvoke(New Action(AddressOf lo_Ini.tsbSave.PerformClick))
                 End Sub
        ClickMenu("tsmiIniSettings")
        Assert.Equal(ls_Old, ls_Shown)
        ' The new path is stored under the App section, key Path, of the INI file.
        Assert.Equal(ls_New, INIReadWrite.INIRead(sl_INIPath, "App", "Path"))
        Assert.StartsWith("Record Saved !", AllMessages())
    End Sub

    ''' <summary>Fills Create Database with server localhost (a server folder of the SQL Server stand-in) and that catalog; returns the catalog's file.</summary>
    Private Shared Function CatalogFile(ByVal form As frmCreateDatabase, ByVal catalog As String) As String
        ' The server folder is placed next to the program's assembly and created if missing.
        Dim ls_Server As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmCreateDatabase).Assembly.Location), "SqlServer", "localhost")
        IO.Directory.CreateDirectory(ls_Server)
        form.txtServer.Text = "localhost"
        form.txtdbname.Text = catalog
        form.txtuserid.Text = "sa"
        form.txtpwd.Text = "pw"
        ' The returned path is used by the caller to create the catalog file beforehand, or to
        ' check that it was never created.
        Return IO.Path.Combine(ls_Server, catalog & ".mdf")
    End Function

    <Fact>
    Public Sub CreateDatabaseNeedsItsFieldsAndACatalogThatIsThere()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmCreateDatabase = CType(ClickMenu("tsmCreateDatabase"), frmCreateDatabase)
        ' With every field empty, both the server name and the password are flagged.
        lo_Form.btnCreateDatabase.PerformClick()
        Assert.Equal("Please enter server name", lo_Form.epCdb.GetError(lo_Form.txtServer))
        Assert.Equal("Please enter password", lo_Form.epCdb.GetError(lo_Form.txtpwd))
        ' The catalog's file is never created, so the verify step cannot connect.
        CatalogFile(lo_Form, "NoSuchCatalog")
        lo_Form.btnVerify.PerformClick()
        lo_Form.btnCreateDatabase.PerformClick()
        ' The exact text, including its spacing, shows that the connection failed and no database
        ' was created.
        Assert.Equal(" SQL Connection ...   Not OK" & vbCrLf & vbCrLf & "Please check database setting.", AllMessages())
        ' The failed attempt writes nothing to the INI file.
        Assert.Equal("", INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Server"))
        lo_Form.Close()
    End Sub

    <Fact>
    Public Sub CreateDatabaseFillsAnEmptyCatalog()
        OpenMain()
        Messages.Clear()
        Dim lo_Form As frmCreateDatabase = CType(ClickMenu("tsmCreateDatabase"), frmCreateDatabase)
        ' The N format gives 32 hex digits with no separators, so each run gets its own catalog
        ' name.
        Dim ls_Catalog As String = "tt_" & Guid.NewGuid.ToString("N")
        Dim ls_File As String = CatalogFile(lo_Form, ls_Catalog)
        ' An empty file is created so that the catalog exists when Verify runs.
        IO.File.Create(ls_File).Dispose()
        lo_Form.btnVerify.PerformClick()
        lo_Form.btnCreateDatabase.PerformClick()
        Pump() ' the quit message of the program's Application.Exit goes here, not into the next test
        Assert.StartsWith(" SQL Connection ...  OK " & vbCrLf & vbCrLf & "Database created successfully!", AllMessages())
        ' The catalog name is written to the SqlServer section of the INI file.
        Assert.Equal(ls_Catalog, INIReadWrite.INIRead(sl_INIPath, "SqlServer", "DatabaseName"))
        ' Opens the created file directly with SQLite to check what was written into it.
        Using lo_Cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & ls_File), lo_Cmd As New Mono.Data.Sqlite.SqliteCommand(
            "SELECT (SELECT COUNT(1) FROM sqlite_master WHERE type = 'table' AND name <> 'sqlite_sequence') || ' ' || (SELECT MAX(davID) FROM DataVersion) || ' ' ||" &
            " (SELECT empLoginID FROM Employee WHERE profID = 1) || ' ' || (SELECT COUNT(1) FROM ProfileRights) || ' ' || (SELECT MAX(modID) FROM Modules)", lo_Cn)
            lo_Cn.Open()
            ' The query joins five values with spaces: the table count without sqlite_sequence,
            ' the highest data version, the login of profile 1, the number of profile rights rows,
            ' and the highest module ID.
            Assert.Equal("44 1 galbetia 220 58", lo_Cmd.ExecuteScalar())
        End Using
        ' The catalog file is deleted so it does not remain in the server folder after the test.
        IO.File.Delete(ls_File)
    End Sub
End Class
