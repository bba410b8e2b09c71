Imports System.IO
Imports System.Reflection

''' <summary>
''' Expense and leave screens: My expense details and submit, the reporting manager's approve and reject,
''' leave requests with their approval and details, and the managers' views by module id.
''' </summary>
Public Class ExpenseLeaveTests

    ''' <summary>Main window; the seed employee is its own reporting manager and there is one expense type.</summary>
    Private Function Start() As Form
        ' The three shared form references are set to Nothing before the main window opens, so a
        ' test starts without holding a submit, expense-approve or leave-approve form left from an
        ' earlier test.
        objfrmSubmitExpense = Nothing
        objfrmApproveExpense = Nothing
        objfrmApproveLeave = Nothing
        Dim lo_Main As Form = OpenMain()
        ' The seed employee becomes its own reporting manager, so the same user who submits
        ' expenses and requests leave also finds them on the RM approve and RM details screens
        ' used below.
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empReportingMngr_empID = ? WHERE empID = ?", New Object() {gl_EmpID, gl_EmpID})
        ' One active child row under the expense-type parent is the single item that AddLine and
        ' the validation test pick with index 0.
        clsDataStore.Access.InsertStatement("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", New Object() {eUserParent.ExpenseType, "Travel", True})
        Return lo_Main
    End Function

    ''' <summary>
    ''' Passes the SQL and its parameters straight to GetSingleValue; callers test a NULL column
    ''' with IsDBNull, so a database NULL comes back as DBNull rather than Nothing.
    ''' </summary>
    Private Function Value(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object) As Object
        Return clsDataStore.Access.GetSingleValue(as_SQL, ao_Values)
    End Function

    ''' <summary>Adds an expense line through frmExpenseDetails, as the Add button opens it.</summary>
    Private Sub AddLine(ByVal ao_Form As frmExpense, ByVal as_Amount As String)
        ' The handler acts only on a frmExpenseDetails form and ignores any other form it is
        ' given; it fills type, amount and description and saves, as a user would in the dialog.
        OnForm = Sub(f)
                     Dim lo_Det As frmExpenseDetails = TryCast(f, frmExpenseDetails)
                     If lo_Det Is Nothing Then Return
                     lo_Det.cboExpType.SelectedIndex = 0
                     lo_Det.txtExpAmount.Text = as_Amount
                     lo_Det.txtDescription.Text = "Taxi"
                     lo_Det.tsbSave.PerformClick()
                     ' If saving left the dialog open, it is closed here so it does not stay open
                     ' past this helper.
                     If lo_Det.Visible Then lo_Det.Close()
                 End Sub
        ' The Add click is what brings up frmExpenseDetails, so OnForm is set before it and
        ' cleared right after, keeping the handler away from later forms.
        ao_Form.btnAddExpense.PerformClick()
        OnForm = Nothing
    End Sub

    ''' <summary>Enters and saves an expense of today with one line through My > Expense > Details.</summary>
    Private Function SaveExpense(ByVal as_Amount As String) As frmExpense
        ' Assert.IsType both checks that the menu item opened frmExpense and returns it typed; the
        ' form stays open and is returned so callers can keep working on the same expense.
        Dim lo_Form As frmExpense = Assert.IsType(Of frmExpense)(ClickMenu("tsmiExpenseDetail"))
        AddLine(lo_Form, as_Amount)
        ' The line alone is not stored; only this Save writes the Expense row and its
        ' ExpenseDetail rows, as the later COUNT checks show.
        lo_Form.btnSave.PerformClick()
        Pump()
        Return lo_Form
    End Function

    ''' <summary>Submits today's expenses through My > Expense > Submit.</summary>
    Private Function SubmitToday() As frmSubmitExpense
        ' The form's own date range is used unchanged, and callers rely on it covering today's
        ' expense, as the seID check on Expense shows.
        Dim lo_Form As frmSubmitExpense = Assert.IsType(Of frmSubmitExpense)(ClickMenu("tsmiExpenseSubmit"))
        lo_Form.btnSave.PerformClick()
        Pump()
        Return lo_Form
    End Function

    ''' <summary>A left mouse click in the middle of a grid cell, as the user gives it: a check box ticks only where the grid lets it.</summary>
    Private Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String)
        ' Activating the form and focusing the grid first gives the mouse events the state a real
        ' click would meet, where the grid already has focus.
        grid.FindForm().Activate()
        grid.Focus()
        Dim li_Column As Integer = grid.Columns(column).Index
        ' A cell out of view is first brought into it, as the arrow keys do.
        If grid.GetCellDisplayRectangle(li_Column, row, False).Right > grid.ClientSize.Width Then grid.CurrentCell = grid.Rows(row).Cells(li_Column)
        ' The rectangle is read again because setting CurrentCell above may have scrolled the
        ' grid, which moves the cell on screen.
        Dim lo_Box As Drawing.Rectangle = grid.GetCellDisplayRectangle(li_Column, row, False)
        ' The point is the cell's centre in grid client coordinates; for a cell at X 100 with
        ' width 60, X is 100 + 60 \ 2 = 130. One click, no wheel delta.
        Dim lo_Args As New MouseEventArgs(MouseButtons.Left, 1, lo_Box.X + lo_Box.Width \ 2, lo_Box.Y + lo_Box.Height \ 2, 0)
        ' DataGridView's protected mouse handlers are called by reflection in the order a real
        ' click raises them; the down-and-up pair on one cell is what the grid treats as a click
        ' on that cell.
        For Each ls_Event As String In New String() {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(ls_Event, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {lo_Args})
        Next
        Pump()
    End Sub

    ''' <summary>Picks an item of a combo box as the user does, so its SelectionChangeCommitted handlers run.</summary>
    Private Sub Choose(ByVal combo As ComboBox, ByVal index As Integer)
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which WinForms
        ' raises only for a user's pick; the reflective call below raises it so its handlers, such
        ' as the leave day count, run.
        combo.SelectedIndex = index
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(combo, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Returns the name of the first visible column in Columns collection order, used to click a
    ''' row where the column does not matter; First throws if no column is visible.
    ''' </summary>
    Private Function FirstVisible(ByVal grid As DataGridView) As String
        Return grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Name
    End Function

    ''' <summary>Fills the reject reason dialog that opens (expense or leave) and saves it.</summary>
    Private Sub RejectWith(ByVal as_Reason As String)
        ' Only installs the handler; the caller must then click the Reject cell that opens the
        ' reason dialog and clear OnForm afterwards. The same reason fills either the expense or
        ' the leave dialog, and any other form is left alone.
        OnForm = Sub(f)
                     If TypeOf f Is frmExpenseRejectReason Then
                         CType(f, frmExpenseRejectReason).txtRejectReason.Text = as_Reason
                         CType(f, frmExpenseRejectReason).btnSave.PerformClick()
                     ElseIf TypeOf f Is frmLeaveRejectReason Then
                         CType(f, frmLeaveRejectReason).txtRejectReason.Text = as_Reason
                         CType(f, frmLeaveRejectReason).btnSave.PerformClick()
                     End If
                 End Sub
    End Sub

    ''' <summary>Inserts a row and returns its id.</summary>
    Private Function Insert(ByVal as_Table As String, ByVal as_Key As String, ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object) As Long
        clsDataStore.Access.InsertStatement(as_SQL, ao_Values)
        ' The new id is read back as the highest key in the table, so this relies on each insert
        ' getting a key above every existing one; with rows of ids 1 and 2, the new row gives 3.
        Return CLng(Value("SELECT MAX(" & as_Key & ") FROM " & as_Table))
    End Function

    ''' <summary>
    ''' Adds an active leave type; ab_IncludeHoliday decides whether its day count keeps holidays,
    ''' which the day-count rule test checks with 2 days against 5.
    ''' </summary>
    Private Sub AddLeaveType(ByVal as_Name As String, ByVal ab_IncludeHoliday As Boolean)
        clsDataStore.Access.InsertStatement("INSERT INTO Leave (lvName, lvIncludeHoliday, lvIsActive) VALUES (?, ?, ?)", New Object() {as_Name, ab_IncludeHoliday, True})
    End Sub

    ''' <summary>Requests leave of the first leave type through My > Leave > Request.</summary>
    Private Function RequestLeave(ByVal adt_From As Date, ByVal adt_To As Date) As frmRequestLeave
        Dim lo_Form As frmRequestLeave = Assert.IsType(Of frmRequestLeave)(ClickMenu("tsmiLeaveRequest"))
        ' Index 0 is the first leave type listed, so callers add the wanted type first before
        ' calling.
        lo_Form.cboLeaveType.SelectedIndex = 0
        lo_Form.dtpStartDate.Value = adt_From
        lo_Form.dtpEndDate.Value = adt_To
        lo_Form.txtNotes.Text = "Family"
        ' The save outcome is not checked here: callers read the messages, the error provider or
        ' the RequestLeave table themselves, and a refused request leaves the form ready for
        ' another try.
        lo_Form.btnSave.PerformClick()
        Pump()
        Return lo_Form
    End Function

    ' ---- jobs ----

    <Fact>
    Public Sub EnterAnExpenseWithLinesLinkAndAttachmentAndSaveIt()
        Start()
        ' The receipt file is written under the application path so both the link and the
        ' attachment dialogs can point at a real file.
        Dim ls_File As String = Path.Combine(sl_ApplicationPath, "receipt.txt")
        File.WriteAllText(ls_File, "receipt")
        ' Links and documents as the Control Panel turns them on.
        LinkEnable = True
        ' These settings are globals, so the Finally block puts them back even when an assertion
        ' fails; DMSPath is kept in ls_DMSPath first because the test points it at the application
        ' path.
        DMSEnable = True
        Dim ls_DMSPath As String = DMSPath
        DMSPath = sl_ApplicationPath
        Try
            Dim lo_Form As frmExpense = Assert.IsType(Of frmExpense)(ClickMenu("tsmiExpenseDetail"))
            AddLine(lo_Form, "12.5")
            AddLine(lo_Form, "7.25")
            ' Two lines of 12.5 and 7.25 give 12.5 + 7.25 = 19.75, shown on the label before
            ' anything is saved.
            Assert.Equal("Total Amount : 19.75", lo_Form.lblTotalAmount.Text)
            ' One handler serves both dialogs, since the Link and Attachment buttons each open
            ' their own form; it gives each the same receipt path and saves it.
            OnForm = Sub(f)
                         If TypeOf f Is frmExpenseLink Then
                             CType(f, frmExpenseLink).txtFileName.Text = ls_File
                             CType(f, frmExpenseLink).btnSave.PerformClick()
                         ElseIf TypeOf f Is frmAttachmentExpense Then
                             CType(f, frmAttachmentExpense).txtFileName.Text = ls_File
                             CType(f, frmAttachmentExpense).btnSave.PerformClick()
                         End If
                     End Sub
            ' Each tab is selected before its Add button is clicked, as a user would reach that
            ' button.
            lo_Form.utcExpense.Tabs("Link").Selected = True
            lo_Form.btnAddLink.PerformClick()
            lo_Form.utcExpense.Tabs("Attachment").Selected = True
            lo_Form.btnAddAtt.PerformClick()
            lo_Form.txtNote.Text = "Client visit"
            lo_Form.btnSave.PerformClick()
            Pump()
            ' The messages are checked for ending with the save notice, so earlier messages shown
            ' during the flow do not fail the test.
            Assert.True(AllMessages().EndsWith("Record Saved!"), AllMessages())
            Dim ll_ExpID As Long = CLng(Value("SELECT expID FROM Expense WHERE empID = ?", gl_EmpID))
            Assert.Equal(19.75, CDbl(Value("SELECT expTotalAmount FROM Expense WHERE expID = ?", ll_ExpID)))
            Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM ExpenseDetail WHERE expID = ?", ll_ExpID)))
            ' Only the file name is kept in the link and attachment rows, not the full path given
            ' in the dialogs.
            Assert.Equal("receipt.txt", Value("SELECT lexFileName FROM LinkExpense WHERE expID = ?", ll_ExpID))
            Assert.Equal("receipt.txt", Value("SELECT aexFileName FROM AttachmentExpense WHERE expID = ?", ll_ExpID))
            ' With DMS on, the attachment is copied to
            ' DMSPath\TimeTracker_DMS\Expense\<expID>\receipt.txt, one folder per expense id.
            Assert.True(File.Exists(Path.Combine(sl_ApplicationPath, "TimeTracker_DMS", "Expense", CStr(ll_ExpID), "receipt.txt")))
            ' The grid lists expenses, not lines, so two lines still make one row.
            Assert.Equal(1, lo_Form.grdExpense.RowCount)
        Finally
            OnForm = Nothing
            LinkEnable = False
            DMSEnable = False
            DMSPath = ls_DMSPath
        End Try
    End Sub

    <Fact>
    Public Sub AnExpenseFtpFileIsUploadedToTheServer()
        Start()
        Dim ls_File As String = Path.Combine(sl_ApplicationPath, "receipt.txt")
        File.WriteAllText(ls_File, "receipt")
        Dim ls_Root As String = Path.Combine(sl_ApplicationPath, "ftp")
        Dim lo_Server As Process = Nothing
        ' The three FTP settings are kept in the order URL, user id, password and restored by
        ' index in Finally.
        Dim ls_Settings() As String = {FTPURL, FTPUserID, FTPPassword}
        ' The target folders under the FTP root are made before the server starts, so the upload
        ' has an Expense folder to write into.
        Directory.CreateDirectory(Path.Combine(ls_Root, "TimeTracker_DMS", "Expense"))
        ' StartFtp returns the URL to use and hands back the server process in lo_Server, which
        ' Finally kills.
        FTPURL = StartFtp(ls_Root, lo_Server)
        FTPUserID = "anonymous"
        FTPPassword = "guest"
        FTPEnable = True
        Try
            Dim lo_Form As frmExpense = Assert.IsType(Of frmExpense)(ClickMenu("tsmiExpenseDetail"))
            AddLine(lo_Form, "3")
            OnForm = Sub(f)
                         If TypeOf f Is frmFTPExpense Then
                             CType(f, frmFTPExpense).txtFileName.Text = ls_File
                             CType(f, frmFTPExpense).btnSave.PerformClick()
                         End If
                     End Sub
            lo_Form.utcExpense.Tabs("FTP").Selected = True
            lo_Form.btnAddFTP.PerformClick()
            lo_Form.btnSave.PerformClick()
            Pump()
            Assert.True(AllMessages().EndsWith("Record Saved!"), AllMessages())
            ' No WHERE is needed: only one expense exists in this test.
            Dim ll_ExpID As Long = CLng(Value("SELECT expID FROM Expense"))
            Assert.Equal("receipt.txt", Value("SELECT fexFileName FROM FtpExpense WHERE expID = ?", ll_ExpID))
            ' The uploaded file's contents, not only its name, are compared to show the transfer
            ' reached the server root.
            Assert.Equal("receipt", File.ReadAllText(Path.Combine(ls_Root, "TimeTracker_DMS", "Expense", CStr(ll_ExpID), "receipt.txt")))
        Finally
            FTPEnable = False
            FTPURL = ls_Settings(0)
            FTPUserID = ls_Settings(1)
            FTPPassword = ls_Settings(2)
            OnForm = Nothing
            lo_Server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub EditAndDeleteAnExpense()
        Start()
        Dim lo_Form As frmExpense = SaveExpense("10")
        ' Clicking a cell of row 0 loads that saved expense into the form, as the total of 10
        ' shows.
        ClickCell(lo_Form.grdExpense, 0, FirstVisible(lo_Form.grdExpense))
        Assert.Equal("Total Amount : 10", lo_Form.lblTotalAmount.Text)
        ' A second line of 5 on the loaded expense updates it in place: 10 + 5 = 15 with two
        ' detail rows, still one Expense row.
        AddLine(lo_Form, "5")
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(15.0, CDbl(Value("SELECT expTotalAmount FROM Expense")))
        Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM ExpenseDetail")))

        ClickCell(lo_Form.grdExpense, 0, FirstVisible(lo_Form.grdExpense))
        ' The row is clicked again before Delete, since deleting acts on the selected expense; its
        ' lines go with it.
        lo_Form.btnDelete.PerformClick()
        Pump()
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM Expense")))
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM ExpenseDetail")))
        Assert.Equal(0, lo_Form.grdExpense.RowCount)
    End Sub

    <Fact>
    Public Sub SubmitTheExpensesOfAPeriod()
        Start()
        SaveExpense("20")
        Dim lo_Form As frmSubmitExpense = SubmitToday()
        ' The submit form's notice is "Record saved!" with a lowercase s, unlike the expense
        ' form's.
        Assert.True(AllMessages().Contains("Record saved!"), AllMessages())
        Dim ll_SeID As Long = CLng(Value("SELECT seID FROM SubmitExpense WHERE empID = ?", gl_EmpID))
        ' 4 is the status the grid then shows as "Submitted"; the expense carries the same status
        ' and the new submission's seID.
        Assert.Equal(4L, CLng(Value("SELECT seStatus_syscID FROM SubmitExpense WHERE seID = ?", ll_SeID)))
        Assert.Equal(ll_SeID, CLng(Value("SELECT seID FROM Expense")))
        Assert.Equal(4L, CLng(Value("SELECT expStatus_syscID FROM Expense")))
        Assert.Equal("Submitted", CStr(lo_Form.grdSubExpense.Rows(0).Cells("syscName").Value))
    End Sub

    <Fact>
    Public Sub ReportingManagerApprovesAnExpense()
        Start()
        ' The approve screen is opened and closed once while nothing is pending, to check that an
        ' empty list raises no index error.
        ClickMenu("tsmiRMExpApprove").Close()
        Assert.DoesNotContain("Index was out of range", AllMessages())
        SaveExpense("20")
        SubmitToday()
        Dim lo_Form As frmApproveExpense = Assert.IsType(Of frmApproveExpense)(ClickMenu("tsmiRMExpApprove"))
        Assert.True(1 = lo_Form.grdAppExpense.RowCount, AllMessages())
        ' Ticking approve-all marks every listed row, so no cell clicks are needed.
        lo_Form.chkAppAll.Checked = True
        lo_Form.btnSave.PerformClick()
        Pump()
        ' Approval sets 6 on both the submission and its expense, the status the employee's own
        ' grid shows as "Approved"; the approved row then leaves the pending list.
        Assert.Equal(6L, CLng(Value("SELECT seStatus_syscID FROM SubmitExpense")))
        Assert.Equal(6L, CLng(Value("SELECT expStatus_syscID FROM Expense")))
        Assert.Equal(0, lo_Form.grdAppExpense.RowCount)
        Dim lo_Mine As frmExpense = Assert.IsType(Of frmExpense)(ClickMenu("tsmiExpenseDetail"))
        Assert.Equal("Approved", CStr(lo_Mine.grdExpense.Rows(0).Cells("syscName").Value))
    End Sub

    <Fact>
    Public Sub ReportingManagerRejectsAnExpenseWithAReason()
        Start()
        SaveExpense("20")
        Dim lo_Submit As frmSubmitExpense = SubmitToday()
        Dim lo_Form As frmApproveExpense = Assert.IsType(Of frmApproveExpense)(ClickMenu("tsmiRMExpApprove"))
        ' The reason handler is set before the click, since clicking the Reject cell is what opens
        ' the reason dialog; one click is enough on this expense grid.
        RejectWith("No receipt")
        ClickCell(lo_Form.grdAppExpense, 0, "Reject")
        OnForm = Nothing
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(5L, CLng(Value("SELECT seStatus_syscID FROM SubmitExpense")))
        Assert.Equal("No receipt", Value("SELECT seStatusReason FROM SubmitExpense"))
        Assert.Equal(5L, CLng(Value("SELECT expStatus_syscID FROM Expense")))
        ' The submit form is closed and opened again so its grid is reloaded and shows the new
        ' status.
        lo_Submit.btnClose.PerformClick()
        lo_Submit = Assert.IsType(Of frmSubmitExpense)(ClickMenu("tsmiExpenseSubmit"))
        Assert.Equal("Rejected", CStr(lo_Submit.grdSubExpense.Rows(0).Cells("syscName").Value))
    End Sub

    <Fact>
    Public Sub RequestLeaveForADateRange()
        Start()
        AddLeaveType("Casual", False)
        ' 2 to 4 March 2026 is Monday to Wednesday, so with no holiday list the count is 3 days.
        Dim lo_Form As frmRequestLeave = RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 4))
        Assert.Contains("Record Saved!", AllMessages())
        Assert.Equal(4L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave WHERE empID = ?", gl_EmpID)))
        Assert.Equal(New Date(2026, 3, 4), CDate(Value("SELECT rlToDate FROM RequestLeave")))
        ' The request records the reporting manager set in Start, here the employee's own id.
        Assert.Equal(CLng(gl_EmpID), CLng(Value("SELECT rlReportingMngr_empid FROM RequestLeave")))
        Assert.Equal(1, lo_Form.grdLeave.RowCount)
        Assert.Equal(3L, CLng(lo_Form.grdLeave.Rows(0).Cells("No. of Days").Value))
        Assert.Equal("Submitted", CStr(lo_Form.grdLeave.Rows(0).Cells("Status").Value))
    End Sub

    <Fact>
    Public Sub ReportingManagerApprovesLeave()
        Start()
        AddLeaveType("Casual", False)
        RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 4))
        Dim lo_Form As frmApproveLeave = Assert.IsType(Of frmApproveLeave)(ClickMenu("tsmiRMLvApprove"))
        Assert.Equal(1, lo_Form.grdAppLeave.RowCount)
        Assert.Equal(3L, CLng(lo_Form.grdAppLeave.Rows(0).Cells("NoofDays").Value))
        lo_Form.chkAppAll.Checked = True
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(6L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave")))
        Dim ll_RlID As Long = CLng(Value("SELECT rlID FROM RequestLeave"))
        ' Approving writes one Timesheet row per leave day tied to the request, 3 for 2 to 4
        ' March.
        Assert.Equal(3L, CLng(Value("SELECT COUNT(*) FROM Timesheet WHERE rlID = ? AND empID = ?", ll_RlID, gl_EmpID)))
        Assert.Equal(0, lo_Form.grdAppLeave.RowCount)
    End Sub

    <Fact>
    Public Sub ReportingManagerRejectsLeaveWithAReasonTheEmployeeSees()
        Start()
        AddLeaveType("Casual", False)
        RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 2))
        Dim lo_Form As frmApproveLeave = Assert.IsType(Of frmApproveLeave)(ClickMenu("tsmiRMLvApprove"))
        RejectWith("Busy week")
        ' The leave grid's columns start read-only, so Reject is clicked twice and the second
        ' click is the one that ticks it.
        ClickCell(lo_Form.grdAppLeave, 0, "Reject")
        ClickCell(lo_Form.grdAppLeave, 0, "Reject")
        OnForm = Nothing
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(5L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave")))
        Assert.Equal("Busy week", Value("SELECT rlStatusReason FROM RequestLeave"))
        ' A rejected leave writes no Timesheet rows.
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM Timesheet")))
        Dim lo_Mine As frmRequestLeave = Assert.IsType(Of frmRequestLeave)(ClickMenu("tsmiLeaveRequest"))
        Assert.Equal("Rejected", CStr(lo_Mine.grdLeave.Rows(0).Cells("Status").Value))
        Assert.Equal("Busy week", CStr(lo_Mine.grdLeave.Rows(0).Cells("Status Reason").Value))
    End Sub

    <Fact>
    Public Sub ReportingManagerTicksOneLeaveApprovedAndAnotherRejected()
        Start()
        AddLeaveType("Casual", False)
        ' The second request is made on the same form by changing the dates and saving again; 9
        ' March does not overlap 2 to 3 March.
        Dim lo_Request As frmRequestLeave = RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 3))
        lo_Request.dtpStartDate.Value = New Date(2026, 3, 9)
        lo_Request.dtpEndDate.Value = New Date(2026, 3, 9)
        lo_Request.btnSave.PerformClick()
        Dim lo_Form As frmApproveLeave = Assert.IsType(Of frmApproveLeave)(ClickMenu("tsmiRMLvApprove"))
        ' The columns are read-only: a first click unlocks the row's cells, a second ticks.
        ClickCell(lo_Form.grdAppLeave, 0, "Approve")
        ClickCell(lo_Form.grdAppLeave, 0, "Approve")
        RejectWith("Busy week")
        ClickCell(lo_Form.grdAppLeave, 1, "Reject")
        ClickCell(lo_Form.grdAppLeave, 1, "Reject")
        OnForm = Nothing
        lo_Form.btnSave.PerformClick()
        Pump()
        ' GetSingleValue gives the first row, so ascending rlID reads the first request and
        ' descending the second; the test expects grid row 0 to be the earlier request.
        Assert.Equal(6L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave ORDER BY rlID")))
        Assert.Equal(5L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave ORDER BY rlID DESC")))
        Assert.Equal("Busy week", Value("SELECT rlStatusReason FROM RequestLeave ORDER BY rlID DESC"))
    End Sub

    <Fact>
    Public Sub LeaveDetailsSummaryAndPlannedLeavesFromTheApproveScreen()
        Start()
        AddLeaveType("Casual", False)
        ' lvID 1 is the Casual type just added, the only leave type in the table; 10 days are
        ' granted for it.
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeLeave (empID, lvID, elvDays) VALUES (?, ?, ?)", New Object() {gl_EmpID, 1, 10})
        ' A start 30 days ahead keeps the request in the future, and the planned-leaves list is
        ' expected to hold it.
        Dim ldt_From As Date = Date.Today.AddDays(30)
        RequestLeave(ldt_From, ldt_From.AddDays(1))
        Dim lo_Form As frmApproveLeave = Assert.IsType(Of frmApproveLeave)(ClickMenu("tsmiRMLvApprove"))
        Assert.Equal(10.0, CDbl(lo_Form.grdAppLeave.Rows(0).Cells("Outstanding").Value))
        ' Clicking the employee name selects row 0, which the three menu items below act on.
        ClickCell(lo_Form.grdAppLeave, 0, "empName")
        Dim lo_Seen As New List(Of Form)
        ' Each form the menu items open is recorded and closed at once, so the three clicks run in
        ' turn and the forms can still be read afterwards.
        OnForm = Sub(f)
                     lo_Seen.Add(f)
                     f.Close()
                 End Sub
        ' Messages are cleared so any message raised by the three menu items alone makes the
        ' empty-message check fail.
        Messages.Clear()
        lo_Form.tsmiDetails.PerformClick()
        lo_Form.tsmiSummary.PerformClick()
        lo_Form.tsmiPlannedLeaves.PerformClick()
        OnForm = Nothing
        Assert.True(AllMessages() = "", AllMessages())
        Dim lo_Details As frmLeaveDetails = lo_Seen.OfType(Of frmLeaveDetails).Single()
        ' "Admin" is the seed employee's name, and 2 days matches the two-day range.
        Assert.Equal("Admin", lo_Details.lblEmpName.Text)
        Assert.Equal("Casual", lo_Details.lblLeaveName.Text)
        Assert.Equal("2", lo_Details.lblDays.Text)
        Assert.StartsWith("Submitted", lo_Details.lblStatus.Text)
        Dim lo_Summary As DataGridViewRow = lo_Seen.OfType(Of frmLeaveSummary).Single().grdLeaveSummary.Rows(0)
        Assert.Equal("Casual", CStr(lo_Summary.Cells("Leave").Value))
        Assert.Equal(10.0, CDbl(lo_Summary.Cells("Outstanding").Value))
        Assert.Equal(1, lo_Seen.OfType(Of frmPlannedLeaves).Single().grdPlannedLeaves.RowCount)
    End Sub

    <Fact>
    Public Sub ManagersDetailsListWhatEachRoleMaySee()
        Start()
        AddLeaveType("Casual", False)
        RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 2))
        SaveExpense("20")
        ' Another employee, reporting to nobody, with a leave request and an expense of their own.
        Dim ll_Other As Long = Insert("Employee", "empID", "INSERT INTO Employee (empName, empIsActive) VALUES (?, ?)", "Other", True)
        ' The other employee's rows go straight into the tables, the leave with status 4 as if
        ' submitted and the expense dated today.
        clsDataStore.Access.InsertStatement("INSERT INTO RequestLeave (empID, rlFromDate, rlToDate, rlStatus_syscID) VALUES (?, ?, ?, ?)", New Object() {ll_Other, New Date(2026, 3, 9), New Date(2026, 3, 9), 4})
        clsDataStore.Access.InsertStatement("INSERT INTO Expense (empID, expDate, expTotalAmount) VALUES (?, ?, ?)", New Object() {ll_Other, Date.Today, 5})

        ' Each menu item opens the same form type for another role; own and RM views see one row,
        ' while the organisation views see both employees.
        Assert.True(1 = CType(ClickMenu("tsmiLeaveRequest"), frmRequestLeave).grdLeave.RowCount, "my leave")
        Assert.True(1 = CType(ClickMenu("tsmiRMLvDetails"), frmRequestLeave).grdLeave.RowCount, "RM leave")
        Dim lo_Org As frmRequestLeave = CType(ClickMenu("tsmiOrgLeaveDetails"), frmRequestLeave)
        Assert.Equal(2, lo_Org.grdLeave.RowCount)
        ' The organisation leave view hides Save, so requests cannot be saved from it.
        Assert.False(lo_Org.btnSave.Visible)
        Assert.True(1 = CType(ClickMenu("tsmiRMExpDetails"), frmExpense).grdExpense.RowCount, "RM exp")
        Assert.True(2 = CType(ClickMenu("tsmiOrgExpDetails"), frmExpense).grdExpense.RowCount, "Org exp")
        Assert.True(1 = CType(ClickMenu("tsmiPMExpDetails"), frmExpense).grdExpense.RowCount, "PM exp")
        Assert.True(1 = CType(ClickMenu("tsmiPMLvDetails"), frmRequestLeave).grdLeave.RowCount, "PM leave")
    End Sub

    <Fact>
    Public Sub AnExpenseIsLinkedToTheEmployeesOwnTimesheetDayOnly()
        Start()
        ' Both employees get a Timesheet row for today, so the link can be checked on the right
        ' one only.
        Dim ll_Other As Long = Insert("Employee", "empID", "INSERT INTO Employee (empName, empIsActive) VALUES (?, ?)", "Other", True)
        For Each ll_EmpID As Long In New Long() {gl_EmpID, ll_Other}
            clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, empID) VALUES (?, ?)", New Object() {Date.Today, ll_EmpID})
        Next
        Dim lo_Form As frmExpense = SaveExpense("10")
        Dim ll_ExpID As Long = CLng(Value("SELECT expID FROM Expense"))
        ' Saving an expense stamps its expID on the employee's own Timesheet row for the same day.
        Assert.Equal(ll_ExpID, CLng(Value("SELECT expID FROM Timesheet WHERE empID = ?", gl_EmpID)))
        ClickCell(lo_Form.grdExpense, 0, FirstVisible(lo_Form.grdExpense))
        ' Saving again after loading must leave the other employee's row of the same day
        ' unstamped.
        lo_Form.btnSave.PerformClick()
        Assert.True(IsDBNull(Value("SELECT expID FROM Timesheet WHERE empID = ?", ll_Other)))
        ClickCell(lo_Form.grdExpense, 0, FirstVisible(lo_Form.grdExpense))
        lo_Form.btnDelete.PerformClick()
        ' Deleting the expense clears the expID it had set on the Timesheet.
        Assert.True(IsDBNull(Value("SELECT expID FROM Timesheet WHERE empID = ?", gl_EmpID)))
    End Sub

    <Fact>
    Public Sub AProjectManagerOnTheirOwnProjectSeesTheirExpenseOnce()
        Start()
        ' Linking the employee to the project's PM makes them both PM and team member; the PM view
        ' must still list the expense once.
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeProject (empID, pmID) VALUES (?, ?)", New Object() {gl_EmpID, Value("SELECT PMID FROM Project")})
        SaveExpense("20")
        Dim lo_Form As frmExpense = CType(ClickMenu("tsmiPMExpDetails"), frmExpense)
        Assert.Equal(1, lo_Form.grdExpense.RowCount)
        ' A search from today lists the expense of today.
        lo_Form.grpsearch.Expanded = True
        lo_Form.dtpSExpFromDate.Value = Date.Today
        lo_Form.dtpSExpFromDate.Checked = True
        lo_Form.btnSearch.PerformClick()
        Assert.Equal(1, lo_Form.grdExpense.RowCount)
    End Sub

    <Fact>
    Public Sub ApproveAllAfterNewApprovesEveryListedLeave()
        Start()
        AddLeaveType("Casual", False)
        Dim lo_Request As frmRequestLeave = RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 2))
        ' The approve screen is opened before the second request exists, so its grid starts with
        ' one row.
        Dim lo_Form As frmApproveLeave = Assert.IsType(Of frmApproveLeave)(ClickMenu("tsmiRMLvApprove"))
        lo_Request.dtpStartDate.Value = New Date(2026, 3, 9)
        lo_Request.dtpEndDate.Value = New Date(2026, 3, 9)
        lo_Request.btnSave.PerformClick()
        ' New reloads the pending list, picking up the second request, which is why approve-all
        ' then covers two rows.
        lo_Form.btnNew.PerformClick()
        Assert.Equal(2, lo_Form.grdAppLeave.RowCount)
        lo_Form.chkAppAll.Checked = True
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM RequestLeave WHERE rlStatus_syscID = 6")))
    End Sub

    <Fact>
    Public Sub ALeaveLeftUntickedIsNotStampedAsProcessed()
        Start()
        AddLeaveType("Casual", False)
        Dim lo_Request As frmRequestLeave = RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 2))
        lo_Request.dtpStartDate.Value = New Date(2026, 3, 9)
        lo_Request.dtpEndDate.Value = New Date(2026, 3, 9)
        lo_Request.btnSave.PerformClick()
        ' Both were requested on 1 March.
        clsDataStore.Access.UpdateStatement("UPDATE RequestLeave SET rlStatusDate = ?", New Object() {New Date(2026, 3, 1)})
        Dim lo_Form As frmApproveLeave = Assert.IsType(Of frmApproveLeave)(ClickMenu("tsmiRMLvApprove"))
        ' Only row 0 is ticked, with the two clicks the read-only columns need.
        ClickCell(lo_Form.grdAppLeave, 0, "Approve")
        ClickCell(lo_Form.grdAppLeave, 0, "Approve")
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(6L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave ORDER BY rlID")))
        ' The unticked request keeps status 4 and its 1 March status date, so saving stamps only
        ' ticked rows.
        Assert.Equal(4L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave ORDER BY rlID DESC")))
        Assert.Equal(New Date(2026, 3, 1), CDate(Value("SELECT rlStatusDate FROM RequestLeave ORDER BY rlID DESC")))
    End Sub

    ' ---- rules ----

    <Fact>
    Public Sub LeaveDaysLeaveOutWeeklyOffsAndHolidaysUnlessTheTypeIncludesThem()
        Start()
        ' One holiday list holds 7, 8 and 9 March; attaching it to the employee through hlid makes
        ' those days off for them.
        Dim ll_HlID As Long = Insert("Holiday", "hlID", "INSERT INTO Holiday (hlName, hlIsActive) VALUES (?, ?)", "Default", True)
        For Each ldt_Day As Date In New Date() {New Date(2026, 3, 7), New Date(2026, 3, 8), New Date(2026, 3, 9)}
            clsDataStore.Access.InsertStatement("INSERT INTO HolidayList (hlID, hllDate, hllName) VALUES (?, ?, ?)", New Object() {ll_HlID, ldt_Day, "Off"})
        Next
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET hlid = ? WHERE empID = ?", New Object() {ll_HlID, gl_EmpID})
        AddLeaveType("Casual", False)
        AddLeaveType("Maternity", True)
        ' Friday 6 to Tuesday 10 March 2026: Saturday, Sunday and Monday are on the holiday list.
        Dim lo_Form As frmRequestLeave = Assert.IsType(Of frmRequestLeave)(ClickMenu("tsmiLeaveRequest"))
        lo_Form.dtpStartDate.Value = New Date(2026, 3, 6)
        lo_Form.dtpEndDate.Value = New Date(2026, 3, 10)
        ' Choose rather than SelectedIndex alone, so the day count is recalculated as on a user's
        ' pick.
        Choose(lo_Form.cboLeaveType, 0)
        Assert.Equal("Casual", lo_Form.cboLeaveType.Text)
        ' Casual leaves out the listed days: 5 days from 6 to 10 March minus 7, 8 and 9 leaves 6
        ' and 10, so 2. Maternity includes them, so all 5.
        Assert.Equal("2", lo_Form.lblDays.Text)
        Choose(lo_Form.cboLeaveType, 1)
        Assert.Equal("5", lo_Form.lblDays.Text)
        ' Only holidays: the request is refused.
        Choose(lo_Form.cboLeaveType, 0)
        lo_Form.dtpStartDate.Value = New Date(2026, 3, 7)
        lo_Form.dtpEndDate.Value = New Date(2026, 3, 9)
        lo_Form.btnSave.PerformClick()
        ' The error sits on the start-date picker through the form's error provider, and nothing
        ' is written.
        Assert.Equal("All the selected days are holidays", lo_Form.epLeave.GetError(lo_Form.dtpStartDate))
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM RequestLeave")))
    End Sub

    <Fact>
    Public Sub LeaveDateRangeAndOverlapAreRefused()
        Start()
        AddLeaveType("Casual", False)
        ' 5 to 3 March is reversed, so the save is refused with an error on the start date.
        Dim lo_Form As frmRequestLeave = RequestLeave(New Date(2026, 3, 5), New Date(2026, 3, 3))
        Assert.Equal("From date cannot be greater than To date", lo_Form.epLeave.GetError(lo_Form.dtpStartDate))
        lo_Form.dtpStartDate.Value = New Date(2026, 3, 2)
        ' With the start moved to 2 March, 2 to 3 March is valid and saved as the one request.
        lo_Form.btnSave.PerformClick()
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM RequestLeave")))
        lo_Form.dtpStartDate.Value = New Date(2026, 3, 3)
        ' 3 to 6 March shares 3 March with the saved request, so it is refused and the count stays
        ' 1.
        lo_Form.dtpEndDate.Value = New Date(2026, 3, 6)
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Leave is already requested for these days", lo_Form.epLeave.GetError(lo_Form.dtpStartDate))
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM RequestLeave")))
    End Sub

    <Fact>
    Public Sub ARejectedLeaveChangedGoesBackAsSubmittedKeepingTheLastReason()
        Start()
        AddLeaveType("Casual", False)
        Dim lo_Form As frmRequestLeave = RequestLeave(New Date(2026, 3, 2), New Date(2026, 3, 2))
        ' The request is marked rejected with a reason straight in the table.
        clsDataStore.Access.UpdateStatement("UPDATE RequestLeave SET rlStatus_syscID = 5, rlStatusReason = ?", New Object() {"Busy"})
        ' New, then Close and reopening the form make the grid reload the request with its new
        ' status.
        lo_Form.btnNew.PerformClick()
        lo_Form.btnClose.PerformClick()
        lo_Form = Assert.IsType(Of frmRequestLeave)(ClickMenu("tsmiLeaveRequest"))
        ' Clicking the Leave cell loads the request for editing.
        ClickCell(lo_Form.grdLeave, 0, "Leave")
        lo_Form.dtpEndDate.Value = New Date(2026, 3, 3)
        lo_Form.btnSave.PerformClick()
        ' Saving a changed rejected request puts it back to 4, moves the reason to
        ' rlLastRejectReason and stores the new end date.
        Assert.Equal(4L, CLng(Value("SELECT rlStatus_syscID FROM RequestLeave")))
        Assert.Equal("Busy", Value("SELECT rlLastRejectReason FROM RequestLeave"))
        Assert.Equal(New Date(2026, 3, 3), CDate(Value("SELECT rlToDate FROM RequestLeave")))
        ' An approved request can be neither changed nor deleted.
        clsDataStore.Access.UpdateStatement("UPDATE RequestLeave SET rlStatus_syscID = 6")
        lo_Form.btnClose.PerformClick()
        lo_Form = Assert.IsType(Of frmRequestLeave)(ClickMenu("tsmiLeaveRequest"))
        ClickCell(lo_Form.grdLeave, 0, "Leave")
        lo_Form.btnDelete.PerformClick()
        ' With status 6 the form refuses the delete with its message and keeps the row.
        Assert.Contains("Leave is already Approved, hence cannot be deleted", AllMessages())
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM RequestLeave")))
    End Sub

    <Fact>
    Public Sub AnExpenseLineNeedsATypeAndAnAmount()
        Start()
        Dim lo_Form As frmExpense = Assert.IsType(Of frmExpense)(ClickMenu("tsmiExpenseDetail"))
        Dim ls_Error As String = Nothing
        OnForm = Sub(f)
                     Dim lo_Det As frmExpenseDetails = TryCast(f, frmExpenseDetails)
                     If lo_Det Is Nothing Then Return
                     ' The type is chosen but the amount left empty, so the dialog's error
                     ' provider flags the amount; the error text is copied out before the dialog
                     ' is closed.
                     lo_Det.cboExpType.SelectedIndex = 0
                     lo_Det.txtExpAmount.Text = ""
                     lo_Det.tsbSave.PerformClick()
                     ls_Error = lo_Det.epExpDetails.GetError(lo_Det.txtExpAmount)
                     lo_Det.tsbClose.PerformClick()
                 End Sub
        lo_Form.btnAddExpense.PerformClick()
        OnForm = Nothing
        Assert.Equal("Please enter an Expense Amount in Numeric form", ls_Error)
        ' No line reached the detail grid.
        Assert.Equal(0, lo_Form.grdExpDetails.RowCount)
        ' Saving with no line is refused with the form's own message.
        lo_Form.btnSave.PerformClick()
        ' An expense with no lines is refused with an error on the detail grid, and no Expense row
        ' is written.
        Assert.Equal("Please add an Expense details", lo_Form.epExpense.GetError(lo_Form.grdExpDetails))
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM Expense")))
    End Sub

    <Fact>
    Public Sub ASubmittedPeriodIsClosedToNewExpensesAndNewSubmissions()
        Start()
        SaveExpense("20")
        Dim lo_Submit As frmSubmitExpense = SubmitToday()
        Messages.Clear()
        ' A second expense on today, inside the submitted range, is refused with a message and not
        ' stored.
        SaveExpense("5")
        Assert.Contains("Expense already submitted from", AllMessages())
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM Expense")))
        Messages.Clear()
        ' Submitting the same range again is refused and leaves one submission.
        lo_Submit.btnSave.PerformClick()
        Assert.Contains("Expense already submitted from", AllMessages())
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM SubmitExpense")))
        ' From tomorrow to five days ago is reversed, so the range check flags the From date.
        lo_Submit.dtpFromDate.Value = Date.Today.AddDays(1)
        lo_Submit.dtpToDate.Value = Date.Today.AddDays(-5)
        lo_Submit.btnSave.PerformClick()
        Assert.Equal("From date cannot be greater than To date", lo_Submit.epSubExpense.GetError(lo_Submit.dtpFromDate))
    End Sub

    <Fact>
    Public Sub ARejectedExpenseIsChangedAndSubmittedAgainKeepingTheLastReason()
        Start()
        Dim lo_Expense As frmExpense = SaveExpense("20")
        Dim lo_Submit As frmSubmitExpense = SubmitToday()
        ' The submission and its expense are set to 5, rejected with a reason, straight in the
        ' tables.
        clsDataStore.Access.UpdateStatement("UPDATE SubmitExpense SET seStatus_syscID = 5, seStatusReason = ?", New Object() {"No receipt"})
        clsDataStore.Access.UpdateStatement("UPDATE Expense SET expStatus_syscID = 5")
        lo_Expense.btnNew.PerformClick()
        lo_Expense.btnClose.PerformClick()
        lo_Expense = Assert.IsType(Of frmExpense)(ClickMenu("tsmiExpenseDetail"))
        ClickCell(lo_Expense.grdExpense, 0, FirstVisible(lo_Expense.grdExpense))
        ' A line of 4 on the expense of 20 gives 24; the edit is accepted because its submission
        ' was rejected.
        AddLine(lo_Expense, "4")
        Messages.Clear()
        lo_Expense.btnSave.PerformClick()
        ' After Messages.Clear the only message is the save notice, so the equality is exact.
        Assert.Equal("Record Saved!", AllMessages())
        Assert.Equal(24.0, CDbl(Value("SELECT expTotalAmount FROM Expense")))

        lo_Submit.btnClose.PerformClick()
        lo_Submit = Assert.IsType(Of frmSubmitExpense)(ClickMenu("tsmiExpenseSubmit"))
        ' Clicking the rejected submission selects it, so Save resubmits it rather than making a
        ' new one.
        ClickCell(lo_Submit.grdSubExpense, 0, FirstVisible(lo_Submit.grdSubExpense))
        lo_Submit.btnSave.PerformClick()
        Assert.Equal(4L, CLng(Value("SELECT seStatus_syscID FROM SubmitExpense")))
        ' Resubmission empties the reason, keeps it as seLastRejectReason and puts both statuses
        ' back to 4.
        Assert.Equal("", Value("SELECT seStatusReason FROM SubmitExpense"))
        Assert.Equal("No receipt", Value("SELECT seLastRejectReason FROM SubmitExpense"))
        Assert.Equal(4L, CLng(Value("SELECT expStatus_syscID FROM Expense")))
    End Sub

    <Fact>
    Public Sub AnExpenseWithCentsIsSavedWhereTheDecimalMarkIsAComma()
        Start()
        ' WithCommaDecimals runs the save while the decimal mark is a comma, so "12,5" must be
        ' read and stored as 12.5.
        WithCommaDecimals(Sub() SaveExpense("12,5"))
        Assert.True(AllMessages().EndsWith("Record Saved!"), AllMessages())
        Assert.Equal(12.5, CDbl(Value("SELECT expTotalAmount FROM Expense")))
    End Sub

    <Fact>
    Public Sub AResubmissionNarrowedToFewerDaysLetsGoOfTheExpensesLeftOut()
        Start()
        Dim lo_Expense As frmExpense = SaveExpense("20")
        ' After the first save, the date is moved to yesterday and a new line of 7 is saved,
        ' giving a second expense for yesterday.
        lo_Expense.dtpExpDate.Value = Date.Today.AddDays(-1)
        AddLine(lo_Expense, "7")
        lo_Expense.btnSave.PerformClick()
        Pump()
        Dim lo_Submit As frmSubmitExpense = Assert.IsType(Of frmSubmitExpense)(ClickMenu("tsmiExpenseSubmit"))
        ' From yesterday to the form's end date covers both days, so both expenses get the new
        ' seID.
        lo_Submit.dtpFromDate.Value = Date.Today.AddDays(-1)
        lo_Submit.btnSave.PerformClick()
        Pump()
        Assert.Equal(2L, CLng(Value("SELECT COUNT(*) FROM Expense WHERE seID IS NOT NULL")))
        clsDataStore.Access.UpdateStatement("UPDATE SubmitExpense SET seStatus_syscID = 5")
        clsDataStore.Access.UpdateStatement("UPDATE Expense SET expStatus_syscID = 5")
        ' Show All lists the rejected submission so it can be selected for resubmission.
        lo_Submit.btnShowAll.PerformClick()
        ClickCell(lo_Submit.grdSubExpense, 0, FirstVisible(lo_Submit.grdSubExpense))
        ' Narrowing the start to today leaves yesterday's 7 out: the 20 goes back to 4, and the 7
        ' loses its seID and status, free to be submitted again.
        lo_Submit.dtpFromDate.Value = Date.Today
        lo_Submit.btnSave.PerformClick()
        Pump()
        Assert.Equal(4L, CLng(Value("SELECT expStatus_syscID FROM Expense WHERE expTotalAmount = 20")))
        Assert.True(IsDBNull(Value("SELECT seID FROM Expense WHERE expTotalAmount = 7")))
        Assert.True(IsDBNull(Value("SELECT expStatus_syscID FROM Expense WHERE expTotalAmount = 7")))
    End Sub

    <Fact>
    Public Sub AFailedExpenseEditKeepsTheEntryAndSavesWhenTriedAgain()
        Start()
        Dim lo_Form As frmExpense = SaveExpense("10")
        ' The expense is loaded and changed in the form, a note and a second line, before the
        ' failing save.
        ClickCell(lo_Form.grdExpense, 0, FirstVisible(lo_Form.grdExpense))
        lo_Form.txtNote.Text = "Client visit"
        AddLine(lo_Form, "5")
        ' The database refuses the change (as a full disk or a locked file would).
        clsDataStore.Access.UpdateStatement("CREATE TRIGGER NoEdit BEFORE UPDATE ON Expense BEGIN SELECT RAISE(ABORT, 'database is full'); END")
        Messages.Clear()
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("database is full", AllMessages())
        Assert.DoesNotContain("Record Saved!", AllMessages())
        ' After the failure the form still shows the note and both lines, so the save can be tried
        ' again without entering them anew.
        Assert.Equal("Client visit", lo_Form.txtNote.Text)
        Assert.Equal(2, lo_Form.grdExpDetails.RowCount)
        clsDataStore.Access.UpdateStatement("DROP TRIGGER NoEdit")
        ' Once the trigger is dropped the same form saves: still one expense, updated to the note
        ' and 10 + 5 = 15.
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM Expense")))
        Assert.Equal("Client visit", Value("SELECT expDescription FROM Expense"))
        Assert.Equal(15.0, CDbl(Value("SELECT expTotalAmount FROM Expense")))
    End Sub

    <Fact>
    Public Sub NewAfterARejectedSubmissionChecksTheNewRangeAgain()
        Start()
        SaveExpense("20")
        Dim lo_Submit As frmSubmitExpense = SubmitToday()
        clsDataStore.Access.UpdateStatement("UPDATE SubmitExpense SET seStatus_syscID = 5")
        lo_Submit.btnShowAll.PerformClick()
        ' The rejected submission is selected and New then clears the selection, so the next Save
        ' makes a new submission over the form's range.
        ClickCell(lo_Submit.grdSubExpense, 0, FirstVisible(lo_Submit.grdSubExpense))
        lo_Submit.btnNew.PerformClick()
        Messages.Clear()
        lo_Submit.btnSave.PerformClick()
        Pump()
        ' Today's expense still belongs to the rejected submission, so the new range is refused
        ' and no second row appears.
        Assert.Contains("Expense already submitted from", AllMessages())
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM SubmitExpense")))
    End Sub

End Class
