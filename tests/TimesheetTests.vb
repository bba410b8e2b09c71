Imports System.Reflection

''' <summary>My > Timesheet > Details: frmTimeSheet and its entry dialog frmTimeDetails.</summary>
Public Class TimesheetTests
    ''' <summary>Opens My > Timesheet > Details from a fresh main window (closing what the last test left open).</summary>
    Friend Shared Function OpenTimesheet(Optional ByVal sql As String = Nothing) As frmTimeSheet
        ' Each child of the previous main window is closed first. MdiChildren returns a fresh
        ' array, so closing forms inside the loop does not disturb the iteration. The check skips
        ' the very first test, when no main window exists yet.
        If ow_Main IsNot Nothing Then
            For Each lo_Child As Form In ow_Main.MdiChildren
                lo_Child.Close()
            Next
        End If
        OpenMain()
        ' The optional SQL runs after OpenMain but before the menu click, so the screen already
        ' sees the changed rows when it loads. One string may hold several statements separated by
        ' semicolons, as the holiday tests pass.
        If sql IsNot Nothing Then clsDataStore.Access.UpdateStatement(sql)
        ' Messages recorded during setup are dropped, so each test's message checks see only what
        ' its own steps produced.
        Messages.Clear()
        ' Assert.IsType checks and casts the menu result in one step, and fails the test if the
        ' item opens anything other than frmTimeSheet.
        Return Assert.IsType(Of frmTimeSheet)(ClickMenu("tsmiDTimesheet"))
    End Function

    ''' <summary>The last frmTimeDetails filled by EnterDetails, and the error text it showed on its To time.</summary>
    Friend Shared Details As frmTimeDetails
    ''' <summary>
    ''' Each dialog the handler fills overwrites both shared fields, so a test reads them only after
    ''' its own Add or Edit click. A refused time range shows up here as the ErrorProvider text, not
    ''' as a message box.
    ''' </summary>
    Friend Shared ToTimeError As String

    ''' <summary>The next frmTimeDetails that opens gets this project, from/to time and description, and is saved (closed if it stays open).</summary>
    Friend Shared Sub EnterDetails(ByVal project As String, ByVal fromTime As Date, ByVal toTime As Date, ByVal notes As String)
        ' OnForm is assigned, not added to, so each call replaces the previous handler. Forms
        ' other than frmTimeDetails fail the TryCast and are left untouched.
        OnForm = Sub(f)
                     Dim lo_Details As frmTimeDetails = TryCast(f, frmTimeDetails)
                     If lo_Details Is Nothing Then Exit Sub
                     Details = lo_Details
                     ' FindStringExact returns -1 for a name that is not in the list, and a
                     ' SelectedIndex of -1 clears the selection, so an unknown project leaves the
                     ' combo empty.
                     lo_Details.cboProject.SelectedIndex = lo_Details.cboProject.FindStringExact(project)
                     lo_Details.dtpFromTime.Value = fromTime
                     lo_Details.dtpToTime.Value = toTime
                     lo_Details.txtDescription.Text = notes
                     ' Saved from the dialog's own message loop, so a message box it opens is caught too.
                     lo_Details.BeginInvoke(Sub()
                                                lo_Details.btnSave.PerformClick()
                                                ' The error is read after the click and before any
                                                ' Close, so it reflects the validation of this save.
                                                ToTimeError = lo_Details.epTimeDetails.GetError(lo_Details.dtpToTime)
                                                ' A refused save leaves the dialog visible, and
                                                ' closing it keeps it from lingering into later
                                                ' steps.
                                                If lo_Details.Visible Then lo_Details.Close()
                                            End Sub)
                 End Sub
    End Sub

    ''' <summary>Opens the screen and adds one entry for today through frmTimeDetails.</summary>
    Friend Shared Function OpenWithEntry(ByVal fromHour As Double, ByVal toHour As Double, ByVal notes As String) As frmTimeSheet
        ' The handler must be registered before btnAdd is clicked, because it fills the dialog
        ' that click opens. The hours are offsets from midnight, so 9 and 10.5 give 09:00 to
        ' 10:30, an entry of 1.5 hours.
        Dim lo_Form As frmTimeSheet = OpenTimesheet()
        EnterDetails("Test project", Today.AddHours(fromHour), Today.AddHours(toHour), notes)
        lo_Form.btnAdd.PerformClick()
        ' The save is posted with BeginInvoke, so the caller's checks come after Pump rather than
        ' straight after the click.
        Pump()
        Return lo_Form
    End Function

    ''' <summary>Clicks an entry in the day view as a user does (selects it, then the view's Click).</summary>
    Friend Shared Sub ClickEntry(ByVal form As frmTimeSheet, ByVal index As Integer)
        ' CalendarInfo is held as Object, so the non-public SelectAppointment is found on its
        ' runtime type by reflection. It receives the appointment at the given index and False.
        Dim lo_Info As Object = form.udvDay.CalendarInfo
        lo_Info.GetType().GetMethod("SelectAppointment", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lo_Info, New Object() {form.udvDay.CalendarInfo.Appointments(index), False})
        ' Control.OnClick is protected and the day view has no PerformClick, so reflection raises
        ' Click. Selecting first lets the form's Click handler find an appointment, which is what
        ' enables Edit.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.udvDay, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The ParamArray is passed on unchanged, so each value binds to a ? placeholder in order.
    ''' Callers convert the Object result with CLng, CDbl or CStr before comparing.
    ''' </summary>
    Friend Shared Function Scalar(ByVal sql As String, ParamArray ByVal params As Object()) As Object
        Return clsDataStore.Access.GetSingleValue(sql, params)
    End Function

    <Fact>
    Public Sub AddingAnEntryStoresTheDayAndShowsIt()
        ' 10.5 − 9 gives the 1.5 hours checked in TimesheetDetail and in the third cell of the
        ' summary's first row. The appointment subject joins the project and the notes with a
        ' colon.
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "design review")
        Assert.Equal(Format(Today, "dd"), lo_Form.lblDate.Text)
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM Timesheet WHERE empID = ?", gl_EmpID)))
        Assert.Equal(1.5, CDbl(Scalar("SELECT TmdNoOfHours FROM TimesheetDetail")))
        Assert.Equal("design review", CStr(Scalar("SELECT tmdtNotes FROM TimesheetDetail")))
        Assert.Equal(1, lo_Form.udvDay.CalendarInfo.Appointments.Count)
        Assert.Equal("Test project:design review", lo_Form.udvDay.CalendarInfo.Appointments(0).Subject)
        Assert.Equal(1.5, CDbl(lo_Form.grdProjectSummary.Rows(0).Cells(2).Value))
        ' Comparing AllMessages with an empty string fails the test on any message the add raised,
        ' and shows its text.
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub EditingAnEntryChangesItsTimeAndNotes()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ClickEntry(lo_Form, 0)
        Assert.True(lo_Form.btnEdit.Enabled)
        ' This replaces the handler OpenWithEntry registered. The dialog opened by Edit therefore
        ' gets 13:00 to 14:00, one hour, with the notes "final".
        EnterDetails("Test project", Today.AddHours(13), Today.AddHours(14), "final")
        lo_Form.btnEdit.PerformClick()
        Pump()
        ' The count stays at one, which shows the edit updated the existing detail row instead of
        ' inserting another.
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
        Assert.Equal(1.0, CDbl(Scalar("SELECT TmdNoOfHours FROM TimesheetDetail")))
        Assert.Equal("final", CStr(Scalar("SELECT tmdtNotes FROM TimesheetDetail")))
        Assert.Equal("Test project:final", lo_Form.udvDay.CalendarInfo.Appointments(0).Subject)
        ' Edit is disabled again after the save, so a second edit needs another click on an entry.
        Assert.False(lo_Form.btnEdit.Enabled)
    End Sub

    <Fact>
    Public Sub DeletingAnEntryRemovesItAfterTheQuestion()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ClickEntry(lo_Form, 0)
        lo_Form.btnDelete.PerformClick()
        Pump()
        ' The question is recorded and the row is still removed, so this test relies on the
        ' confirmation being answered yes.
        Assert.Contains("Are you sure you want to delete this Task ?", AllMessages())
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
        ' The day's Timesheet row remains with its total reset to 0, while its only detail row is
        ' gone.
        Assert.Equal(0.0, CDbl(Scalar("SELECT tmNoOfHours FROM Timesheet")))
        Assert.Equal(0, lo_Form.udvDay.CalendarInfo.Appointments.Count)
    End Sub

    <Fact>
    Public Sub EditAndDeleteWithoutASelectedEntryAskForOne()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ' ClickEntry is never called, so no entry is selected and each toolbar button asks for a
        ' record. The two texts differ: only the delete one ends with an exclamation mark.
        lo_Form.tsbEdit.PerformClick()
        lo_Form.tsbDelete.PerformClick()
        Pump()
        Assert.Contains("Please select a record to edit", AllMessages())
        Assert.Contains("Please select a record to delete!", AllMessages())
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
    End Sub

    <Fact>
    Public Sub MovingBetweenDaysShowsEachDaysEntries()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ' Next shows tomorrow, which has no entries. Prev returns to today and reloads its single
        ' appointment.
        lo_Form.btnNext.PerformClick()
        Pump()
        Assert.Equal(Format(Today.AddDays(1), "dd"), lo_Form.lblDate.Text)
        Assert.Equal(0, lo_Form.udvDay.CalendarInfo.Appointments.Count)
        lo_Form.btnPrev.PerformClick()
        Pump()
        Assert.Equal(Format(Today, "dd"), lo_Form.lblDate.Text)
        Assert.Equal(1, lo_Form.udvDay.CalendarInfo.Appointments.Count)
        ' Days with entries are drawn in bold, so today stays marked after moving away and back.
        Assert.Equal(Infragistics.Win.DefaultableBoolean.True, lo_Form.UltraCalendarLook1.DaysOfYearLook(Today).Appearance.FontData.Bold)
    End Sub

    <Fact>
    Public Sub TheNextMonthShowsItsEntryDaysInBold()
        ' The first of this month, plus one month, plus four days is the fifth day of next month.
        ' That day lies in the month btnNxtMnth shows, whatever today is.
        Dim ld_Day As Date = New Date(Today.Year, Today.Month, 1).AddMonths(1).AddDays(4)
        Dim lo_Form As frmTimeSheet = OpenTimesheet()
        ' The day row is inserted after the screen has loaded, with 2 hours and no detail rows, so
        ' only the month change can pick it up.
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet(tmDate, tmNoOfHours, empID) VALUES(?, 2, ?)", New Object() {Format(ld_Day, "yyyy-MM-dd"), gl_EmpID})
        lo_Form.btnNxtMnth.PerformClick()
        Pump()
        Assert.Equal(Infragistics.Win.DefaultableBoolean.True, lo_Form.UltraCalendarLook1.DaysOfYearLook(ld_Day).Appearance.FontData.Bold)
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub AnAttachmentIsStoredInTheDMSFolderViewedAndDeleted()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ' Stored copies go to TimeTracker_DMS\Timesheet\<tmID> beneath this root, as ls_Stored is
        ' built below.
        BasCommon.DMSPath = IO.Path.Combine(sl_ApplicationPath, "DMS")
        Dim ls_File As String = IO.Path.Combine(sl_ApplicationPath, "minutes.txt")
        IO.File.WriteAllText(ls_File, "minutes")
        OnForm = Sub(f)
                     Dim lo_Att As frmAttachmentTimesheet = TryCast(f, frmAttachmentTimesheet)
                     If lo_Att Is Nothing Then Exit Sub
                     lo_Att.txtFileName.Text = ls_File
                     lo_Att.txtNotes.Text = "weekly"
                     lo_Att.btnSave.PerformClick()
                 End Sub
        ' Group 1 of the explorer bar holds the attachment controls. The other tests use group 2
        ' for links, 3 for FTP files and 4 for overtime reasons.
        lo_Form.uebMyTimesheet.SelectedGroup = lo_Form.uebMyTimesheet.Groups(1)
        lo_Form.btnAddAtt.PerformClick()
        Pump()
        ' Only one Timesheet row exists at this point, so the unfiltered query returns today's id.
        Dim ll_TmID As Long = CLng(Scalar("SELECT tmID FROM Timesheet"))
        Dim ls_Stored As String = IO.Path.Combine(BasCommon.DMSPath, "TimeTracker_DMS", "Timesheet", CStr(ll_TmID), "minutes.txt")
        Assert.Equal("", AllMessages())
        Assert.Equal("weekly", CStr(Scalar("SELECT atmNotes FROM AttachmentTimesheet WHERE tmID = ?", ll_TmID)))
        Assert.True(IO.File.Exists(ls_Stored))
        Assert.Equal(1, lo_Form.grdAttachment.RowCount)
        Assert.Equal("1", lo_Form.lblAtt.Text)
        ' View copies the file into its timesheet's temporary folder and hands the copy to Process.Start.
        lo_Form.btnViewAtt.PerformClick()
        Pump()
        Assert.Equal("minutes", IO.File.ReadAllText(IO.Path.Combine(gs_TempDMSFolder, "Timesheet", CStr(ll_TmID), "minutes.txt")))
        ' The view step reports exactly "Access denied" here. Clearing Messages afterwards lets
        ' the delete be checked on its own.
        Assert.Equal("Access denied", AllMessages())
        Messages.Clear()
        lo_Form.btnDelAtt.PerformClick()
        Pump()
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM AttachmentTimesheet")))
        ' Deleting removes both the table row and the stored file. The messages are the failure
        ' text, so a failed delete shows why.
        Assert.False(IO.File.Exists(ls_Stored), AllMessages())
        Assert.Equal("0", lo_Form.lblAtt.Text)
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub TheDaysOTReasonIsShownAndDeleted()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        Dim ll_TmID As Long = CLng(Scalar("SELECT tmID FROM Timesheet"))
        ' The overtime row takes MAX(usrcID), which picks the usrChild row just inserted when ids
        ' grow with each insert. That row's name is what the label shows.
        clsDataStore.Access.InsertStatement("INSERT INTO usrChild(usrpID, usrcName, usrcIsActive) VALUES(5, 'Release', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO OTReasonTimesheet(tmID, ortReason_usrcID, ortDescription, ortHours) VALUES(?, (SELECT MAX(usrcID) FROM usrChild), 'go live', 1)", New Object() {ll_TmID})
        ' Moving to the next day and back reloads today, so rows inserted directly into the tables
        ' appear.
        lo_Form.btnNext.PerformClick()
        lo_Form.btnPrev.PerformClick()
        Pump()
        Assert.Equal("OT Reason : Release", lo_Form.lblOvertimeReason.Text)
        lo_Form.uebMyTimesheet.SelectedGroup = lo_Form.uebMyTimesheet.Groups(4)
        lo_Form.btnDeleteOTRsn.PerformClick()
        ' No Pump comes before this check, so the message is raised during the click itself.
        Assert.Contains("Please select a record to delete", AllMessages())
        lo_Form.grdOTReason.Rows(0).Cells(3).Selected = True
        ' Setting Selected raises no CellClick. The protected OnCellClick is therefore invoked for
        ' the same column 3 and row 0, so the form records the chosen reason.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lo_Form.grdOTReason, New Object() {New DataGridViewCellEventArgs(3, 0)})
        lo_Form.btnDeleteOTRsn.PerformClick()
        Pump()
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM OTReasonTimesheet")))
        Assert.False(lo_Form.lblOvertimeReason.Visible)
    End Sub

    <Fact>
    Public Sub AToTimeBeforeTheFromTimeIsRefused()
        ' From 10:00 to 9:00 the To time is an hour before the From time. The refusal appears only
        ' as the error on dtpToTime, which EnterDetails captures, and no row is saved.
        OpenWithEntry(10, 9, "backwards")
        Assert.Equal("To time must be greater than or equal to From Time", ToTimeError)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
    End Sub

    <Fact>
    Public Sub AnOverlappingEntryIsRefused()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "first")
        ' 09:30 to 10:00 falls inside the existing 09:00 to 10:30 entry, so the day keeps one row
        ' and one appointment.
        EnterDetails("Test project", Today.AddHours(9.5), Today.AddHours(10), "second")
        lo_Form.btnAdd.PerformClick()
        Pump()
        Assert.Contains("Overlaps With", AllMessages())
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
        Assert.Equal(1, lo_Form.udvDay.CalendarInfo.Appointments.Count)
    End Sub

    <Fact>
    Public Sub ASubmittedDayCannotBeChanged()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "done")
        ' The submission runs from three days before today to three days after, so it covers
        ' today. The UPDATE marks every Timesheet row, here only today's, with status 4 and stmID
        ' 1.
        clsDataStore.Access.InsertStatement("INSERT INTO SubmitTimesheet(empID, stmFromDate, stmToDate, stmStatus_syscID) VALUES(?, ?, ?, 4)",
                                            New Object() {gl_EmpID, Format(Today.AddDays(-3), "yyyy-MM-dd"), Format(Today.AddDays(3), "yyyy-MM-dd")})
        clsDataStore.Access.UpdateStatement("UPDATE Timesheet SET tmStatus_syscID = 4, stmID = 1")
        lo_Form.btnNext.PerformClick()
        lo_Form.btnPrev.PerformClick()
        Pump()
        Assert.True(lo_Form.lblStatus.Visible)
        lo_Form.btnAdd.PerformClick()
        ' Selecting an entry before Delete makes its refusal come from the submission, not from a
        ' missing selection. Add and Delete each produce the message once, hence the count of 2.
        ClickEntry(lo_Form, 0)
        lo_Form.btnDelete.PerformClick()
        Pump()
        Assert.Equal(2, Messages.FindAll(Function(m) m = "Timesheet is already Submitted/Approved, hence cannot be modified").Count)
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
    End Sub

    <Fact>
    Public Sub DaysBeforeTheBackdateLimitCannotBeAdded()
        ' With a one-day backdate limit, two Prev clicks reach two days back. Add is refused there
        ' before any dialog opens, so no handler is needed yet.
        Dim lo_Form As frmTimeSheet = OpenTimesheet("UPDATE Employee SET empBackdtEntryDays = 1")
        lo_Form.btnPrev.PerformClick()
        lo_Form.btnPrev.PerformClick()
        lo_Form.btnAdd.PerformClick()
        Pump()
        Assert.Equal("You cannot add backdated entry", AllMessages())
        ' One Next returns to yesterday, one day back and inside the limit, so this add opens the
        ' dialog and saves.
        lo_Form.btnNext.PerformClick()
        EnterDetails("Test project", Today.AddDays(-1).AddHours(9), Today.AddDays(-1).AddHours(10), "yesterday")
        lo_Form.btnAdd.PerformClick()
        Pump()
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
    End Sub

    <Fact>
    Public Sub TheTrialCountShowsTheDaysUsed()
        OpenWithEntry(9, 10, "one")
        ' The timesheet screen is the only child OpenWithEntry leaves open. Reopening it from the
        ' menu makes the new screen count the day just entered.
        ow_Main.MdiChildren(0).Close()
        Dim lo_Form As frmTimeSheet = Assert.IsType(Of frmTimeSheet)(ClickMenu("tsmiDTimesheet"))
        Assert.Equal("Trial: 1 of 10 days used", lo_Form.lblTrialCount.Text)
    End Sub

    <Fact>
    Public Sub TheEmployeesHolidayIsNamedOnTheDay()
        ' The employee is assigned list 1, which is the list today's holiday is added to. All
        ' three statements go through one UpdateStatement call before the screen loads.
        Dim lo_Form As frmTimeSheet = OpenTimesheet("INSERT INTO Holiday(hlName, hlIsActive) VALUES('Office', 1); UPDATE Employee SET hlID = 1; " &
                                                    "INSERT INTO HolidayList(hlID, hllDate, hllName) VALUES(1, '" & Format(Today, "yyyy-MM-dd") & "', 'Founders Day')")
        Assert.True(lo_Form.lblHoliday.Visible)
        Assert.Equal("Founders Day", lo_Form.lblHoliday.Text)
        Assert.Equal(Drawing.Color.Pink, lo_Form.UltraCalendarLook1.GetDayLook(Today, True).Appearance.BackColor)
    End Sub

    <Fact>
    Public Sub TheExpenseAndLeaveLabelsOpenTheirScreens()
        Dim lo_Form As frmTimeSheet = OpenTimesheet()
        ' Labels have no PerformClick, so the protected OnClick is fetched once and invoked on
        ' each label.
        Dim lo_OnClick As MethodInfo = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        lo_OnClick.Invoke(lo_Form.lblimgExpense, New Object() {EventArgs.Empty})
        lo_OnClick.Invoke(lo_Form.lblLeave, New Object() {EventArgs.Empty})
        Pump()
        Assert.Contains(ObjectForm.objfrmExpense, ow_Main.MdiChildren)
        Assert.Contains(ObjectForm.objfrmRequestLeave, ow_Main.MdiChildren)
    End Sub

    <Fact>
    Public Sub AnFtpFileAddedForTheDayIsListedOnTheServerAndDeleted()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10, "ftp")
        Dim ls_Root As String = IO.Path.Combine(sl_ApplicationPath, "ftp")
        Dim ls_File As String = IO.Path.Combine(sl_ApplicationPath, "plan.txt")
        ' 1536 bytes is 1.5 × 1024, which matches the 1.5 later expected in ftmFilesize.
        IO.File.WriteAllText(ls_File, New String("x"c, 1536))
        ' Only TimeTracker_DMS\Timesheet is created on the server root. The tmID folder beneath it
        ' is not, yet the upload must still land at ls_Stored.
        IO.Directory.CreateDirectory(IO.Path.Combine(ls_Root, "TimeTracker_DMS", "Timesheet"))
        Dim lo_Server As Process = Nothing
        ' The FTP settings are shared, so their values are saved here and restored in Finally,
        ' even when an assertion fails.
        Dim ls_Settings() As String = {BasCommon.FTPURL, BasCommon.FTPUserID, BasCommon.FTPPassword}
        Try
            ' StartFtp returns the server's URL and passes back its process through lo_Server.
            ' Finally kills that process if it is still running.
            BasCommon.FTPURL = StartFtp(ls_Root, lo_Server)
            BasCommon.FTPUserID = "anonymous"
            BasCommon.FTPPassword = "guest"
            OnForm = Sub(f)
                         Dim lo_FTP As frmFTPTimesheetDetail = TryCast(f, frmFTPTimesheetDetail)
                         If lo_FTP Is Nothing Then Exit Sub
                         lo_FTP.txtFileName.Text = ls_File
                         lo_FTP.btnSave.PerformClick()
                     End Sub
            lo_Form.uebMyTimesheet.SelectedGroup = lo_Form.uebMyTimesheet.Groups(3)
            lo_Form.btnAddFTP.PerformClick()
            Pump()
            Dim ll_TmID As Long = CLng(Scalar("SELECT tmID FROM Timesheet"))
            Dim ls_Stored As String = IO.Path.Combine(ls_Root, "TimeTracker_DMS", "Timesheet", CStr(ll_TmID), "plan.txt")
            Assert.Equal("", AllMessages())
            Assert.Equal(New String("x"c, 1536), IO.File.ReadAllText(ls_Stored))
            Assert.Equal("plan.txt", CStr(Scalar("SELECT ftmFileName FROM FtpTimesheet WHERE tmID = ?", ll_TmID)))
            Assert.Equal(1.5, CDbl(Scalar("SELECT ftmFilesize FROM FtpTimesheet")))
            Assert.Equal(1, lo_Form.grdFTP.RowCount)
            lo_Form.btnDeleteFTP.PerformClick()
            Pump()
            Assert.Equal("", AllMessages())
            Assert.False(IO.File.Exists(ls_Stored))
            Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM FtpTimesheet")))
            Assert.Equal(0, lo_Form.grdFTP.RowCount)
        Finally
            If lo_Server IsNot Nothing AndAlso Not lo_Server.HasExited Then lo_Server.Kill()
            BasCommon.FTPURL = ls_Settings(0) : BasCommon.FTPUserID = ls_Settings(1) : BasCommon.FTPPassword = ls_Settings(2)
        End Try
    End Sub

    <Fact>
    Public Sub ALinkAddedForTheDayIsListedAndStored()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10, "link")
        ' The name holds an apostrophe, and the file is never created because only its path is
        ' stored. The path must come back from LinkTimesheet unchanged, while the grid shows only
        ' the file name.
        Dim ls_File As String = IO.Path.Combine(sl_ApplicationPath, "o'brien.txt")
        OnForm = Sub(f)
                     Dim lo_Link As frmLinkTimesheetDetail = TryCast(f, frmLinkTimesheetDetail)
                     If lo_Link Is Nothing Then Exit Sub
                     lo_Link.txtFileName.Text = ls_File
                     lo_Link.txtNotes.Text = "specs"
                     lo_Link.btnOK.PerformClick()
                 End Sub
        lo_Form.uebMyTimesheet.SelectedGroup = lo_Form.uebMyTimesheet.Groups(2)
        lo_Form.btnAddLink.PerformClick()
        Pump()
        Assert.Equal("", AllMessages())
        Assert.Equal(ls_File, CStr(Scalar("SELECT ltmFilePath FROM LinkTimesheet WHERE tmID = (SELECT tmID FROM Timesheet) AND ltmNotes = 'specs'")))
        Assert.Equal(1, lo_Form.grdLink.RowCount)
        Assert.Equal("o'brien.txt", lo_Form.grdLink.Rows(0).Cells("ltmFileName").Value)
        ' The link is counted in the same lblAtt label as attachments.
        Assert.Equal("1", lo_Form.lblAtt.Text)
    End Sub

    <Fact>
    Public Sub AnEntryWithoutNotesIsShownWithTheDaysTotal()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        clsDataStore.Access.UpdateStatement("UPDATE TimesheetDetail SET tmdtNotes = NULL")
        lo_Form.btnNext.PerformClick()
        lo_Form.btnPrev.PerformClick()
        Pump()
        Assert.Equal("", AllMessages())
        Assert.Equal(1, lo_Form.udvDay.CalendarInfo.Appointments.Count)
        ' With the notes NULL, the subject is the project name alone, with no colon, and the
        ' summary still shows 1.5.
        Assert.Equal("Test project", lo_Form.udvDay.CalendarInfo.Appointments(0).Subject)
        Assert.Equal(1.5, CDbl(lo_Form.grdProjectSummary.Rows(0).Cells(2).Value))
    End Sub

    <Fact>
    Public Sub AnotherHolidayListsDayIsNotMarked()
        ' Today is on list 2 while the employee is assigned list 1, so the day is neither named
        ' nor painted pink.
        Dim lo_Form As frmTimeSheet = OpenTimesheet("INSERT INTO Holiday(hlName, hlIsActive) VALUES('Office', 1); INSERT INTO Holiday(hlName, hlIsActive) VALUES('Plant', 1); " &
                                                    "UPDATE Employee SET hlID = 1; INSERT INTO HolidayList(hlID, hllDate, hllName) VALUES(2, '" & Format(Today, "yyyy-MM-dd") & "', 'Plant Day')")
        Assert.False(lo_Form.lblHoliday.Visible)
        Assert.NotEqual(Drawing.Color.Pink, lo_Form.UltraCalendarLook1.GetDayLook(Today, True).Appearance.BackColor)
    End Sub

    <Fact>
    Public Sub ARightToEditAloneDoesNotAllowAdding()
        ' A right to edit without a right to add disables both the Add button and its menu item.
        Dim lo_Form As frmTimeSheet = OpenTimesheet("UPDATE ProfileRights SET prCanAdd = 0, prCanEdit = 1 WHERE modID = 1")
        Assert.False(lo_Form.btnAdd.Enabled)
        Assert.False(lo_Form.tsmAdd.Enabled)
    End Sub

    <Fact>
    Public Sub ADayWithoutEntriesShowsAndKeepsItsNotes()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ' Both statements run in one call. The day keeps its Timesheet row and notes but loses its
        ' only detail row.
        clsDataStore.Access.UpdateStatement("DELETE FROM TimesheetDetail; UPDATE Timesheet SET tmNotes = 'my notes'")
        lo_Form.btnNext.PerformClick()
        lo_Form.btnPrev.PerformClick()
        Pump()
        Assert.Equal("", AllMessages())
        Assert.Equal("my notes", lo_Form.uteNotes.Text)
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal("Record Saved!", AllMessages())
        Assert.Equal("my notes", CStr(Scalar("SELECT tmNotes FROM Timesheet")))
    End Sub

    <Fact>
    Public Sub SavingTheDayWorksWhereTheDecimalMarkIsAComma()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        ' Only the save runs inside WithCommaDecimals, and the entry was added before it. The
        ' day's total must still read back as 1.5.
        WithCommaDecimals(Sub()
                              lo_Form.btnSave.PerformClick()
                              Pump()
                          End Sub)
        Assert.Equal("Record Saved!", AllMessages())
        Assert.Equal(1.5, CDbl(Scalar("SELECT tmNoOfHours FROM Timesheet")))
    End Sub

    <Fact>
    Public Sub AnEntryOfHalfHoursIsStoredWhereTheDecimalMarkIsAComma()
        Dim lo_Form As frmTimeSheet = OpenTimesheet()
        ' Here the whole add, dialog included, runs inside WithCommaDecimals, and the 09:00 to
        ' 10:30 entry must still be stored as 1.5 hours.
        WithCommaDecimals(Sub()
                              EnterDetails("Test project", Today.AddHours(9), Today.AddHours(10.5), "review")
                              lo_Form.btnAdd.PerformClick()
                              Pump()
                          End Sub)
        Assert.Equal("", AllMessages())
        Assert.Equal(1.5, CDbl(Scalar("SELECT TmdNoOfHours FROM TimesheetDetail")))
    End Sub

    <Fact>
    Public Sub AnAttachmentThatCannotBeStoredKeepsItsDialogOpen()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10.5, "draft")
        BasCommon.DMSPath = IO.Path.Combine(sl_ApplicationPath, "DMS")
        Dim ls_File As String = IO.Path.Combine(sl_ApplicationPath, "minutes.txt")
        IO.File.WriteAllText(ls_File, "minutes")
        ' The handler sets lb_Open after each save to whether the dialog is still visible, and
        ' closes it when it is.
        Dim lb_Open As Boolean
        OnForm = Sub(f)
                     Dim lo_Att As frmAttachmentTimesheet = TryCast(f, frmAttachmentTimesheet)
                     If lo_Att Is Nothing Then Exit Sub
                     lo_Att.txtFileName.Text = ls_File
                     lo_Att.btnSave.PerformClick()
                     lb_Open = lo_Att.Visible
                     If lb_Open Then lo_Att.Close()
                 End Sub
        lo_Form.uebMyTimesheet.SelectedGroup = lo_Form.uebMyTimesheet.Groups(1)
        lo_Form.btnAddAtt.PerformClick()
        Pump()
        Assert.False(lb_Open)
        ' The same file again: its copy is already in the timesheet's folder, so the copy fails.
        lo_Form.btnAddAtt.PerformClick()
        Pump()
        Assert.True(lb_Open)
        Assert.Contains("already exists", AllMessages())
        ' The failed copy adds no row, so the table holds only the first attachment.
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM AttachmentTimesheet")))
    End Sub

    <Fact>
    Public Sub SavingAForgottenDayStampsOnlyThatDaysRequest()
        Dim lo_Form As frmTimeSheet = OpenTimesheet()
        ' Approved requests are inserted for today and for five days back. The enum value is
        ' converted to Long for the status column.
        For Each ldt_Day As Date In New Date() {Today, Today.AddDays(-5)}
            clsDataStore.Access.InsertStatement("INSERT INTO ForgotTimesheetRequest(empID, ftrTimesheetDate, ftrStatus_syscID) VALUES(?, ?, ?)",
                                                New Object() {gl_EmpID, Format(ldt_Day, "yyyy-MM-dd"), CLng(eSysChild.Approved)})
        Next
        lo_Form.btnNext.PerformClick()
        lo_Form.btnPrev.PerformClick()
        EnterDetails("Test project", Today.AddHours(9), Today.AddHours(10), "forgotten")
        lo_Form.btnAdd.PerformClick()
        Pump()
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM TimesheetDetail")))
        ' Saving today's entry stamps ftrModifiedDate only on today's request. The request five
        ' days back stays NULL.
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM ForgotTimesheetRequest WHERE ftrModifiedDate IS NOT NULL AND ftrTimesheetDate = ?", Today)))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM ForgotTimesheetRequest WHERE ftrModifiedDate IS NULL AND ftrTimesheetDate = ?", Today.AddDays(-5))))
    End Sub

    <Fact>
    Public Sub AnFtpDownloadCutOffByTheNetworkLeavesNoPartOfTheFile()
        Dim lo_Form As frmTimeSheet = OpenWithEntry(9, 10, "ftp")
        Dim ll_TmID As Long = CLng(Scalar("SELECT tmID FROM Timesheet"))
        ' The row is inserted with no file uploaded, and the day is reloaded so the FTP grid lists
        ' it for btnViewFTP.
        clsDataStore.Access.InsertStatement("INSERT INTO FtpTimesheet(tmID, ftmFileName, ftmFilesize) VALUES(?, 'plan.txt', 1)", New Object() {ll_TmID})
        lo_Form.btnNext.PerformClick()
        lo_Form.btnPrev.PerformClick()
        Pump()
        Dim ls_Local As String = IO.Path.Combine(gs_TempDMSFolder, "Timesheet", CStr(ll_TmID), "plan.txt")
        ' Any copy left from an earlier run is removed, so the final check passes only if this
        ' download leaves nothing behind.
        If IO.File.Exists(ls_Local) Then IO.File.Delete(ls_Local)
        ' A server that starts sending the file, then resets the data connection part way.
        Dim lo_Control As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' Both listeners bind to loopback on port 0, so the system picks free ports. The control
        ' port goes into FTPURL and the data port into the PASV reply.
        Dim lo_Data As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        lo_Control.Start()
        lo_Data.Start()
        Dim li_DataPort As Integer = CType(lo_Data.LocalEndpoint, Net.IPEndPoint).Port
        ' A background thread cannot keep the test process alive if the client never connects.
        Dim lo_Server As New Threading.Thread(
            Sub()
                Using lo_Client As Net.Sockets.TcpClient = lo_Control.AcceptTcpClient()
                    Dim lo_Reader As New IO.StreamReader(lo_Client.GetStream())
                    Dim lo_Writer As New IO.StreamWriter(lo_Client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                    lo_Writer.WriteLine("220 ready")
                    Do
                        Dim ls_Line As String = lo_Reader.ReadLine()
                        If ls_Line Is Nothing Then Exit Do
                        ' Only the first word of each line is matched, in any case. Commands not
                        ' listed get a plain 200 reply, so the client carries on.
                        Select Case ls_Line.Split(" "c)(0).ToUpperInvariant()
                            Case "USER" : lo_Writer.WriteLine("331 password please")
                            Case "PASS" : lo_Writer.WriteLine("230 logged in")
                            Case "PWD" : lo_Writer.WriteLine("257 ""/""")
                            ' The data port is sent as two numbers, high byte then low byte. Port
                            ' 50000, for example, is sent as 195,80, because 195 × 256 + 80 =
                            ' 50000.
                            Case "PASV" : lo_Writer.WriteLine("227 Entering Passive Mode (127,0,0,1," & (li_DataPort \ 256) & "," & (li_DataPort Mod 256) & ")")
                            Case "RETR"
                                lo_Writer.WriteLine("150 sending plan.txt")
                                Using lo_Socket As Net.Sockets.Socket = lo_Data.AcceptSocket()
                                    lo_Socket.Send(New Byte(4095) {})
                                    ' The pause lets the client receive part of the 4096 zero
                                    ' bytes before the connection breaks.
                                    Threading.Thread.Sleep(200)
                                    ' A zero-second linger makes the close at End Using reset the
                                    ' connection instead of ending it normally. The client
                                    ' therefore sees a broken transfer, not a complete short file.
                                    lo_Socket.LingerState = New Net.Sockets.LingerOption(True, 0)
                                End Using
                                lo_Writer.WriteLine("426 connection reset")
                                Exit Do
                            Case Else : lo_Writer.WriteLine("200 ok")
                        End Select
                    Loop
                End Using
            End Sub) With {.IsBackground = True}
        lo_Server.Start()
        Dim ls_Settings() As String = {BasCommon.FTPURL, BasCommon.FTPUserID, BasCommon.FTPPassword}
        Try
            BasCommon.FTPURL = "ftp://127.0.0.1:" & CType(lo_Control.LocalEndpoint, Net.IPEndPoint).Port
            BasCommon.FTPUserID = "anonymous"
            BasCommon.FTPPassword = "guest"
            lo_Form.uebMyTimesheet.SelectedGroup = lo_Form.uebMyTimesheet.Groups(3)
            ' Viewing downloads into gs_TempDMSFolder\Timesheet\<tmID>. The test expects some
            ' message and no partial plan.txt at ls_Local.
            lo_Form.btnViewFTP.PerformClick()
            Pump()
            Assert.NotEqual("", AllMessages())
            Assert.False(IO.File.Exists(ls_Local), AllMessages())
        Finally
            BasCommon.FTPURL = ls_Settings(0) : BasCommon.FTPUserID = ls_Settings(1) : BasCommon.FTPPassword = ls_Settings(2)
            lo_Control.Stop()
            lo_Data.Stop()
        End Try
    End Sub
End Class
