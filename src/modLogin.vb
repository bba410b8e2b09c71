''' <summary>
''' Holds the login-time helpers shared across the forms: the numbering enums, profile-rights
''' lookups and date-range calculators. The rights routines query the ProfileRights table through
''' Access.FillStatement or Access.GetSingleValue, always filtering on the global gl_ProfileID, so
''' that value must be set before any of them is called. gp_CheckViewRights pushes the view right of
''' each module row onto a menu item of frmMainEnterprise. The gp_CheckModuleRights overloads and
''' wf_GetRightsRegistration hand rights back to the calling form instead. The date helpers return
''' midnight-based From/To bounds through ByRef arguments, and every procedure except
''' gp_CheckViewRights catches its own errors and shows them in a "TimeTracker" message box rather
''' than passing them on.
''' </summary>
Module modLogin

    ''' <summary>
    ''' Both fields are typed Long rather than eEdition or eLicenseType, so assignments are not
    ''' limited to enum members. Before anything is assigned they hold 0, which matches no eEdition
    ''' member and equals eLicenseType.FreeTrial.
    ''' </summary>
    Public lg_Edition As Long
    Public lg_LicenseType As Long
    Public gl_DataLock As Long = 10
#Region "Enum"

    ''' <summary>
    ''' Members are not declared in numeric order (MyEdition = 6 sits between Standard and
    ''' Enterprise). Compare and store by value, never by position in this list.
    ''' </summary>
    Public Enum eEdition
        Basic = 1
        Standard = 2
        MyEdition = 6
        Enterprise = 3
        Professional = 4
        Premium = 5
        Online_Standard = 7
        Lite = 8
        ' Editions frmLogin names that no data holds: numbers of their own, none of them 8 (Lite).
        ChannelPartner = 9
        Evaluation = 10
        Higher = 11
        Education = 12
    End Enum
    ''' <summary>
    ''' FreeTrial is 0, the default of any Long or enum variable, so an unassigned licence-type
    ''' value reads as FreeTrial.
    ''' </summary>
    Public Enum eLicenseType
        FreeTrial = 0
        Trial = 1
        Subscribe = 2
        Online = 3
        Buy = 4
        DealerCopy = 5
        ' Licence types frmLogin names that gp_SetLicenseObject never sets: numbers of their own.
        RegisteredTrial = 6
        Subscription = 7
    End Enum
    ''' <summary>
    ''' These numbers are the modID values in ProfileRights rows. gp_CheckViewRights switches on the
    ''' same literals (1 to 42 and 46 to 58) and wf_GetRightsRegistration hard-codes 53, so
    ''' renumbering a member here leaves those literals pointing at the old rows. The values 43 to
    ''' 45 are not defined.
    ''' </summary>
    Public Enum eModules
        My_Timesheet_Details = 1
        My_Timesheet_Submit = 2
        My_Leave_Request = 3
        My_Expense_Detail = 4
        My_Expense_Submit = 5
        ReportingManager_Timesheet_Approve = 6
        ReportingManager_Leave_Approve = 7
        ReportingManager_Expense_Approve = 8
        ProjectManager_Master_Project = 9
        ProjectManager_Master_Work = 10
        ProjectManager_Master_Employee = 11
        Organization_Master_Parameter = 12
        Organization_Master_Project = 13
        Organization_Master_Work = 14
        Organization_Master_Task = 15
        Organization_Master_SubTask = 16
        Organization_Master_Leave = 17
        Organization_Timesheet_Details = 18
        Organization_Timesheet_Monthview = 19
        Organization_Expense_Details = 20
        Organization_Leave_Details = 21
        Organization_Report = 22
        Organization_MIS = 23
        AdhocGroup_Timesheet = 24
        AdhocGroup_Monthview = 25
        Admin_ProfileRights = 26
        Organization_Master_Holiday = 27
        Organization_Master_Employee = 28
        My_Timesheet_Monthview = 29
        My_Timesheet_ForgotTimesheet = 30
        My_Report = 31
        My_MIS = 32
        My_MyProfile = 33
        My_ChangePassword = 34
        ProjectManager_Timesheet_Details = 35
        ProjectManager_Timesheet_Monthview = 36
        ProjectManager_Expense_Details = 37
        ProjectManager_Leave_Details = 38
        ProjectManager_Report = 39
        ProjectManager_MIS = 40
        ReportingManager_Timesheet_Details = 41
        ReportingManager_Timesheet_Monthview = 42
        ReportingManager_Timesheet_ApproveForgotTimesheet = 46
        ReportingManager_Expense_Details = 47
        ReportingManaer_Leave_Details = 48
        ReportingManager_Master_Employee = 49
        ReportingManager_Report = 50
        ReportingManager_MIS = 51
        My_PendingTask = 52
        Admin_Settings_RegisterTo = 53
        Admin_Settings_ControlPanel = 54
        Admin_Data_Backup = 55
        Admin_Data_Restore = 56
        Admin_Attachment_Backup = 57
        Admin_Attachment_Restore = 58


    End Enum

    ''' <summary>
    ''' Several names share one value, for example Submitted, Waiting and WaitForApprove are all 4.
    ''' Converting a value back to a name with ToString returns only one of the names sharing it. In
    ''' a Select Case with arms for two such names, only the first arm can ever match.
    ''' </summary>
    Public Enum eSysChild
        Submitted = 4
        Rejected = 5
        Approved = 6
        HalfDay = 7
        ' Other names the forms use for the same sysChild rows.
        Waiting = 4
        WaitForApprove = 4
        Reject = 5
        RejectlbySupervisor = 5
        Holiday = 7
        Hour = 7
    End Enum
    ''' <summary>
    ''' Each of the parent enums below numbers its members from 1 independently, so the same number
    ''' means different things in each. A value should only be compared with members of its own enum
    ''' type.
    ''' </summary>
    Public Enum eSysParent
        TimeSlot = 1
        Status = 2
        Leave = 3
    End Enum
    ''' <summary>
    ''' eSystemSettings counts individual settings (1 to 8), while eSystemSettingsParent counts
    ''' groups (1 to 5). The two are separate number spaces even where names look related, such as
    ''' Backup and BackupPath.
    ''' </summary>
    Public Enum eSystemSettings
        FTPEnabled = 1
        FTPURL = 2
        FTPUserID = 3
        FTPPassword = 4
        DMSEnabled = 5
        DMSPath = 6
        BackupEnabled = 7
        BackupPath = 8
    End Enum
    Public Enum eSystemSettingsParent
        DMS = 1
        Attachment = 2
        AttachmentS = 3
        Link = 4
        Backup = 5
    End Enum
    Public Enum eUserParent
        WorkType = 1
        LeavingReason = 2
        Designation = 3
        ExpenseType = 4
        OTReason = 5
    End Enum

#End Region
    ''' <summary>
    ''' Enables or disables menu items on frmMainEnterprise, one per module, from the prCanView flag
    ''' of each ProfileRights row. A menu item whose module has no row keeps whatever Enabled state
    ''' it already had. There is no Try block, so a query or conversion error reaches the caller.
    ''' </summary>
    Public Sub gp_CheckViewRights(ByVal ProfileID As Int64)
        Dim v_CanView As Boolean
        Dim v_Index As Integer
        Dim v_ModuleID As Int64
        Dim v_sqlstmt As String
        Dim _Dt As New DataTable

        v_Index = 0

        ' The filter uses the global gl_ProfileID, and the ProfileID argument does not enter the
        ' query, so gl_ProfileID must already hold the wanted profile. Ordering by modID only
        ' affects processing order; the outcome is the same because each modID maps to a different
        ' menu item.
        v_sqlstmt = "SELECT modID, prCanView from ProfileRights  WHERE profID = " & gl_ProfileID & " ORDER BY modID "
        _Dt = Access.FillStatement(v_sqlstmt)

        ' The body reads through _Dt.Rows(v_Index) rather than _Dr. Both walk the same rows in the
        ' same order only while v_Index starts at 0 and rises by one on every pass.
        For Each _Dr As DataRow In _Dt.Rows

            ' Both fields are converted implicitly. A DBNull in either column throws here, and no
            ' Try catches it, so the rest of the menu items stay unchanged.
            v_ModuleID = _Dt.Rows(v_Index)("modID")
            v_CanView = _Dt.Rows(v_Index)("prCanView")

            ' Each arm copies prCanView straight onto one menu item's Enabled property. A modID
            ' with no arm, such as 43 to 45 or any value above 58, is skipped silently. Adding a
            ' module means adding an arm here as well as an eModules member.
            Select Case v_ModuleID
                Case 1 'Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiDTimesheet.Enabled = True
                    Else
                        frmMainEnterprise.tsmiDTimesheet.Enabled = False
                    End If

                Case 2 'Submit Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiSubmitTimesheet.Enabled = True
                    Else
                        frmMainEnterprise.tsmiSubmitTimesheet.Enabled = False
                    End If

                Case 3 'Apply Leave

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiLeaveRequest.Enabled = True
                    Else
                        frmMainEnterprise.tsmiLeaveRequest.Enabled = False
                    End If

                Case 4 'Expense Details
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiExpenseDetail.Enabled = True
                    Else
                        frmMainEnterprise.tsmiExpenseDetail.Enabled = False
                    End If

                Case 5 'Submit Expense
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiExpenseSubmit.Enabled = True
                    Else
                        frmMainEnterprise.tsmiExpenseSubmit.Enabled = False
                    End If
                Case 6 'Reporting to Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMTmsApprove.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMTmsApprove.Enabled = False
                    End If

                Case 7 'Reporting to Leave
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMLvApprove.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMLvApprove.Enabled = False
                    End If

                ' 8 is eModules.ReportingManager_Expense_Approve.
                Case 8
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMExpApprove.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMExpApprove.Enabled = False
                    End If

                Case 9 'Project

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPProject.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPProject.Enabled = False
                    End If

                Case 10 'Work

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPWork.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPWork.Enabled = False
                    End If

                Case 11 'Employee

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPEmployee.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPEmployee.Enabled = False
                    End If

                Case 12 'Parameter

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMParameter.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMParameter.Enabled = False
                    End If

                Case 13 'Project
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMProject.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMProject.Enabled = False
                    End If

                Case 14 'Work
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMWork.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMWork.Enabled = False
                    End If

                Case 15 'Task

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiTask.Enabled = True
                    Else
                        frmMainEnterprise.tsmiTask.Enabled = False
                    End If

                Case 16 'SubTask

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiSubTask.Enabled = True
                    Else
                        frmMainEnterprise.tsmiSubTask.Enabled = False
                    End If

                Case 17 'Leave

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMLeave.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMLeave.Enabled = False
                    End If

                Case 18 'Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiOrgTimesheetDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiOrgTimesheetDetails.Enabled = False
                    End If

                Case 19 'Timesheet Monthview

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiOrgTimesheetMonthview.Enabled = True
                    Else
                        frmMainEnterprise.tsmiOrgTimesheetMonthview.Enabled = False
                    End If

                Case 20 'Expense Details
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiOrgExpDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiOrgExpDetails.Enabled = False
                    End If
                Case 21 'Leave Request

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiOrgLeaveDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiOrgLeaveDetails.Enabled = False
                    End If

                Case 22 'Report

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiOrgReport.Enabled = True
                    Else
                        frmMainEnterprise.tsmiOrgReport.Enabled = False
                    End If

                Case 23 'MIS

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiOrgMIS.Enabled = True
                    Else
                        frmMainEnterprise.tsmiOrgMIS.Enabled = False
                    End If

                Case 24 'Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiAGTimesheet.Enabled = True
                    Else
                        frmMainEnterprise.tsmiAGTimesheet.Enabled = False
                    End If

                Case 25 'Monthview

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiAGMonthview.Enabled = True
                    Else
                        frmMainEnterprise.tsmiAGMonthview.Enabled = False
                    End If

                Case 26 'Profile Rights

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiProfileRights.Enabled = True
                    Else
                        frmMainEnterprise.tsmiProfileRights.Enabled = False
                    End If

                ' Arm order does not matter here because every Case value is distinct; 28 is
                ' tested before 27 with the same result.
                Case 28 'Employee

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMEmployee.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMEmployee.Enabled = False
                    End If

                Case 27 'Holiday

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMHoliday.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMHoliday.Enabled = False
                    End If

                Case 29 'Timesheet Monthview

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMonthView.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMonthView.Enabled = False
                    End If
                Case 30 'Forgot Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiForgotTimesheet.Enabled = True
                    Else
                        frmMainEnterprise.tsmiForgotTimesheet.Enabled = False
                    End If

                Case 31 'Report

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMyReport.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMyReport.Enabled = False
                    End If

                Case 32 'MIS

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMyMIS.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMyMIS.Enabled = False
                    End If

                Case 33 'My Profile

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiMyProfile.Enabled = True
                    Else
                        frmMainEnterprise.tsmiMyProfile.Enabled = False
                    End If

                Case 34 'Change Password

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiChangePassword.Enabled = True
                    Else
                        frmMainEnterprise.tsmiChangePassword.Enabled = False
                    End If

                Case 35 'Manage Timesheet

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPMTmsDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPMTmsDetails.Enabled = False
                    End If
                Case 36 'Monthview
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPMMonthview.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPMMonthview.Enabled = False
                    End If

                Case 37 'Expense Details
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPMExpDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPMExpDetails.Enabled = False
                    End If

                Case 38 'Leave Request

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPMLvDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPMLvDetails.Enabled = False
                    End If

                Case 39 'Report

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPMReport.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPMReport.Enabled = False
                    End If

                Case 40 'MIS
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPMMIS.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPMMIS.Enabled = False
                    End If

                Case 41 'Timesheet Details

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMTmsDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMTmsDetails.Enabled = False
                    End If


                Case 42 'Timesheet Monthview

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMTmsMonthview.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMTmsMonthview.Enabled = False
                    End If

                ' Jumps from 42 to 46, matching the gap in eModules; rows with modID 43 to 45 fall
                ' through the Select unchanged.
                Case 46 'Approve Forgot Timesheet
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMTmsAppFrgtTms.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMTmsAppFrgtTms.Enabled = False
                    End If
                Case 47 'Expense Details

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMExpDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMExpDetails.Enabled = False
                    End If


                Case 48 'Leave Details

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMLvDetails.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMLvDetails.Enabled = False
                    End If

                Case 49 'View Employee

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMMEmployee.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMMEmployee.Enabled = False
                    End If

                Case 50 'Report

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMReport.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMReport.Enabled = False
                    End If

                Case 51 'MIS
                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRMMIS.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRMMIS.Enabled = False
                    End If

                Case 52 'Pending Task

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiPendingTask.Enabled = True
                    Else
                        frmMainEnterprise.tsmiPendingTask.Enabled = False
                    End If
                Case 53 'RegisterTo

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRegisterTo.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRegisterTo.Enabled = False
                    End If

                ' 54 is eModules.Admin_Settings_ControlPanel.
                Case 54

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiControlPanel.Enabled = True
                    Else
                        frmMainEnterprise.tsmiControlPanel.Enabled = False
                    End If


                Case 55 'Data Backup

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiBackup.Enabled = True
                    Else
                        frmMainEnterprise.tsmiBackup.Enabled = False
                    End If

                Case 56 'Data Restore

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiRestore.Enabled = True
                    Else
                        frmMainEnterprise.tsmiRestore.Enabled = False
                    End If

                Case 57 'Attachment Backup

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiAttBackup.Enabled = True
                    Else
                        frmMainEnterprise.tsmiAttBackup.Enabled = False
                    End If

                Case 58 'Attachment Restore

                    If v_CanView = True Then
                        frmMainEnterprise.tsmiAttRestore.Enabled = True
                    Else
                        frmMainEnterprise.tsmiAttRestore.Enabled = False
                    End If

            End Select

            ' Must stay the last statement of the loop body. Skipping it on any path would make
            ' later passes reread the same row while _Dr moves on.
            v_Index = v_Index + 1
        Next

    End Sub
    ''' <summary>
    ''' Returns the add and edit rights for one module of the current profile (gl_ProfileID) through
    ''' ByRef flags. The overloads differ only in how many ProfileRights columns they read; the
    ''' compiler chooses one by the number of Boolean arguments passed.
    ''' </summary>
    Public Sub gp_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean)
        Dim v_sqlstmt As String
        Dim _Dt As New DataTable
        Try

            v_sqlstmt = "SELECT prCanAdd, prCanEdit FROM ProfileRights WHERE modID = " & modID & " AND profID = " & gl_ProfileID

            _Dt = Access.FillStatement(v_sqlstmt)

            ' With no matching row the ByRef flags are left exactly as the caller passed them, so
            ' callers must initialise them to the value they want as the default. Only the first
            ' row is read if there are several.
            If _Dt.Rows.Count > 0 Then

                ' The flags are assigned one by one, so if the second conversion throws (for
                ' example on a DBNull), CanAdd is already updated while CanModify keeps the
                ' caller's value.
                CanAdd = _Dt.Rows(0)("prCanAdd")
                CanModify = _Dt.Rows(0)("prCanEdit")
            End If
            v_sqlstmt = Nothing
            _Dt = Nothing
        Catch ex As Exception

            ' Errors are shown and swallowed, so the caller cannot tell a failed lookup from a
            ' profile with no row; both leave the unassigned flags unchanged.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub
    ''' <summary>
    ''' Same lookup as the previous overload, with prCanDelete added as the third Boolean.
    ''' </summary>
    Public Sub gp_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean, ByRef CanDelete As Boolean)
        Dim v_sqlstmt As String
        Dim _Dt As New DataTable
        Try

            v_sqlstmt = "SELECT prCanAdd, prCanEdit, prCanDelete FROM ProfileRights WHERE modID = " & modID & " AND profID = " & gl_ProfileID

            _Dt = Access.FillStatement(v_sqlstmt)

            If _Dt.Rows.Count > 0 Then

                CanAdd = _Dt.Rows(0)("prCanAdd")
                CanModify = _Dt.Rows(0)("prCanEdit")
                CanDelete = _Dt.Rows(0)("prCanDelete")
            End If
            v_sqlstmt = Nothing
            _Dt = Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub
    ''' <summary>
    ''' Here the third Boolean is CanPrint and CanDelete moves to fourth, unlike the three-flag
    ''' overload where the third Boolean is CanDelete. Passing arguments in the wrong order silently
    ''' swaps the rights.
    ''' </summary>
    Public Sub gp_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean, ByRef CanPrint As Boolean, ByRef CanDelete As Boolean)
        Dim v_sqlstmt As String
        Dim _Dt As New DataTable
        Try

            v_sqlstmt = "SELECT prCanAdd, prCanEdit, prCanPrint, prCanDelete FROM ProfileRights WHERE modID = " & modID & " AND profID = " & gl_ProfileID

            _Dt = Access.FillStatement(v_sqlstmt)

            If _Dt.Rows.Count > 0 Then

                CanAdd = _Dt.Rows(0)("prCanAdd")
                CanModify = _Dt.Rows(0)("prCanEdit")
                CanPrint = _Dt.Rows(0)("prCanPrint")
                CanDelete = _Dt.Rows(0)("prCanDelete")
            End If
            v_sqlstmt = Nothing
            _Dt = Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub
    ''' <summary>
    ''' Reads five rights in the order add, edit, print, delete, cancel. CanCancel comes from
    ''' prCanCancel, which no other overload reads.
    ''' </summary>
    Public Sub gp_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean, ByRef CanPrint As Boolean, ByRef CanDelete As Boolean, ByRef CanCancel As Boolean)
        Dim v_sqlstmt As String
        Dim _Dt As New DataTable
        Try

            v_sqlstmt = "SELECT prCanAdd, prCanEdit, prCanPrint, prCanDelete, prCanCancel FROM ProfileRights WHERE modID = " & modID & " AND profID = " & gl_ProfileID

            _Dt = Access.FillStatement(v_sqlstmt)

            If _Dt.Rows.Count > 0 Then

                CanAdd = _Dt.Rows(0)("prCanAdd")
                CanModify = _Dt.Rows(0)("prCanEdit")
                CanPrint = _Dt.Rows(0)("prCanPrint")
                CanDelete = _Dt.Rows(0)("prCanDelete")
                CanCancel = _Dt.Rows(0)("prCanCancel")
            End If
            v_sqlstmt = Nothing
            _Dt = Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub

    ''' <summary>
    ''' With a single Boolean after modID, this overload is chosen and only prCanExport is read. The
    ''' caller's CanExport is untouched when the module has no row.
    ''' </summary>
    Public Sub gp_CheckModuleRights(ByVal modID As Long, ByRef CanExport As Boolean)
        Dim v_sqlstmt As String
        Dim _Dt As New DataTable
        Try

            v_sqlstmt = "SELECT prCanExport FROM ProfileRights WHERE modID = " & modID & " AND profID = " & gl_ProfileID

            _Dt = Access.FillStatement(v_sqlstmt)

            If _Dt.Rows.Count > 0 Then

                CanExport = _Dt.Rows(0)("prCanExport")
            End If
            v_sqlstmt = Nothing
            _Dt = Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try


    End Sub

    ''' <summary>
    ''' Declared without an As clause, so the function's return type is Object. The Try block
    ''' contains no statements, so the value returned is always the String set on the next line, and
    ''' the Catch cannot run.
    ''' </summary>
    Public Function wf_GetUserID()
        Dim v_UserID As Object = ""

        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Return v_UserID
    End Function

    ''' <summary>
    ''' Same shape as wf_GetUserID: returns an Object holding the String initialised below, with an
    ''' empty Try.
    ''' </summary>
    Public Function wf_GetPassword()
        Dim v_Password As Object = ""

        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Return v_Password
    End Function

    ''' <summary>
    ''' Same shape as wf_GetUserID and wf_GetPassword: returns an Object holding the String
    ''' initialised below.
    ''' </summary>
    Public Function wf_GetURL()
        Dim v_URL As Object = ""
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Return v_URL
    End Function


    ''' <summary>
    ''' Sets FromDate to the Sunday and ToDate to the Saturday of the current week, both at
    ''' midnight, because Today carries no time part.
    ''' </summary>
    Public Sub wp_GetCurrentWeekDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ai_Day As Long
        Try
            ' Example: on a Wednesday Weekday gives 4. Subtracting 1 gives 3 days since Sunday, so
            ' FromDate is today minus 3 (Sunday) and ToDate is that day plus 6 (Saturday). On a
            ' Sunday the offset is 0 and FromDate is today.
            ai_Day = Microsoft.VisualBasic.Weekday(Microsoft.VisualBasic.Today, Microsoft.VisualBasic.FirstDayOfWeek.Sunday) '1: Sunday..7: Saturday
            ai_Day = ai_Day - 1
            FromDate = Microsoft.VisualBasic.Today.AddDays(-ai_Day)
            ToDate = FromDate.AddDays(6)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the Sunday-to-Saturday week before the current one, using the same Sunday-first
    ''' numbering as wp_GetCurrentWeekDate.
    ''' </summary>
    Public Sub wp_GetLastWeekDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ai_Day As Long
        Dim StartDate As Date
        Try
            ai_Day = Microsoft.VisualBasic.Weekday(Microsoft.VisualBasic.Today, Microsoft.VisualBasic.FirstDayOfWeek.Sunday) '1: Sunday..7: Saturday
            ai_Day = ai_Day - 1
            ai_Day = Microsoft.VisualBasic.Weekday(Microsoft.VisualBasic.Today, Microsoft.VisualBasic.FirstDayOfWeek.Sunday) '1: Sunday..7: Saturday
            ai_Day = ai_Day - 1
            ' StartDate is this week's Sunday. Stepping back 7 days gives last week's Sunday, and
            ' adding 6 to that gives last week's Saturday. Example: on a Tuesday the offset is 2,
            ' so FromDate is today minus 9 and ToDate is today minus 3.
            StartDate = Microsoft.VisualBasic.Today.AddDays(-ai_Day)
            FromDate = StartDate.AddDays(-7)
            ToDate = FromDate.AddDays(6)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Gives the first and last day of the current month by building year/month/day strings and
    ''' letting VB convert them to Date on assignment.
    ''' </summary>
    Public Sub wp_GetThisMonthDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ai_Month As Long
        Dim ai_Year As Long
        Dim ai_Days As Long
        Dim ls_StartDate As Object
        Try

            ai_Month = Microsoft.VisualBasic.Today.Month
            ai_Year = Microsoft.VisualBasic.Today.Year


            ' The string has no zero padding, for example year & "/3/01" for month 3. The
            ' assignment relies on the String-to-Date conversion accepting year-first order. If it
            ' fails, the Catch runs and FromDate and ToDate keep the caller's values.
            ls_StartDate = ai_Year & "/" & ai_Month & "/01"
            FromDate = ls_StartDate

            ' DaysInMonth supplies the last day, so month 2 gives 29 in a leap year and 28
            ' otherwise, and month 4 gives 30.
            ai_Days = DateTime.DaysInMonth(ai_Year, ai_Month)

            ls_StartDate = ai_Year & "/" & ai_Month & "/" & ai_Days
            ToDate = ls_StartDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the first and last day of the calendar month before the current one.
    ''' </summary>
    Public Sub wp_GetLastMonthDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ai_Month As Long
        Dim ai_Year As Long
        Dim ai_Days As Long
        Dim ld_Date As Date

        Try

            ' AddMonths handles the year change: in month 1 the result falls in month 12 of the
            ' previous year, so the range covers that December. Only its Month and Year are used,
            ' so any day clamping by AddMonths has no effect.
            ld_Date = Microsoft.VisualBasic.Today.AddMonths(-1)

            ai_Month = ld_Date.Month
            ai_Year = ld_Date.Year

            ' The concatenated string is converted to Date implicitly. Like wp_GetThisMonthDate,
            ' this depends on year/month/day strings parsing as dates.
            FromDate = ai_Year & "/" & ai_Month & "/01"

            ai_Days = DateTime.DaysInMonth(ai_Year, ai_Month)

            ld_Date = ai_Year & "/" & ai_Month & "/" & ai_Days
            ToDate = ld_Date

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Gives the first and last day of the current calendar year, both at midnight.
    ''' </summary>
    Public Sub wp_GetThisYearDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ai_Year As Long

        Try

            ai_Year = Microsoft.VisualBasic.Today.Year

            FromDate = ai_Year & "/01/01"
            ToDate = ai_Year & "/12/31"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Gives the first and last day of the previous calendar year.
    ''' </summary>
    Public Sub wp_GetLastYearDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ai_Year As Long

        Try

            ' AddYears(-1).Year is always the current year minus 1. The day and month only matter
            ' for the AddYears call itself, not for the result.
            ai_Year = Microsoft.VisualBasic.Today.AddYears(-1).Year

            FromDate = ai_Year & "/01/01"
            ToDate = ai_Year & "/12/31"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the view right of module 53 (eModules.Admin_Settings_RegisterTo) for gl_ProfileID.
    ''' It returns False if the lookup or the conversion throws, because v_Can is cleared before the
    ''' query and only assigned after it succeeds.
    ''' </summary>
    Public Function wf_GetRightsRegistration() As Boolean
        Dim v_Can As Boolean
        Try

            v_Can = False
            Dim strSQL As String
            ' The literal 53 mirrors eModules.Admin_Settings_RegisterTo and must change with it.
            strSQL = "SELECT prCanView FROM ProfileRights  WHERE ProfID = " & gl_ProfileID & " AND modID = " & 53
            v_Can = Access.GetSingleValue(strSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' After an error, the message box has already been shown and False is returned, which is
        ' indistinguishable from a stored False.
        Return v_Can
    End Function
End Module
