' Names the forms use for values the program declares in modLogin under other names, and the few
' values no declared enum holds. An alias takes the value of the declared member, so the numbers
' stay those the data holds: status ids of sysChild, module ids of Modules/ProfileRights, groups of
' SystemSettingsParent, parents of usrParent (frmCreateDatabase's seed rows). Editions and licence
' types that no data holds get numbers no declared edition or licence type has, so no edition or
' licence check takes them for the running Lite edition (8) or the stand-in licence (type 0).

' Status ids (sysChild) as frmRMTimesheetDetails.3 names them.
Public Enum StatusOptions
    Submit = eSysChild.Submitted
    Rejected = eSysChild.Rejected
    Approved = eSysChild.Approved
End Enum

' Status ids as frmOrganizationTimesheet.2 names them; radAccept is an approved leave request.
Public Enum EnumStatus
    Submitted = eSysChild.Submitted
    Rejected = eSysChild.Rejected
    Approved = eSysChild.Approved
    radAccept = eSysChild.Approved
End Enum

' Leave and timesheet status ids as frmTimeSheet.5 names them.
Public Class clsASL
    Public Enum e_LvStat
        Approved = eSysChild.Approved
    End Enum
    Public Enum e_TSStat
        Rejected = eSysChild.Rejected
    End Enum
End Class

' Expense status as frmExpense reads it: the sysChild id, or 0 while expStatus_syscID is still null.
Public Class cls_BL
    Public Const enum_ExpenseSubmitStatusSubmitted As Long = eSysChild.Submitted
    Public Const enum_ExpenseSubmitStatusDraft As Long = 0
End Class

' Module ids the Project Manager and My menus of frmMainEnterprise give the screens they open.
Public Enum emum_FormLoad
    LoadLeaveFromMainMenuForMyLeaves = eModules.My_Leave_Request
    MyExpenseFromMainMenuForMyLeaves = eModules.My_Expense_Detail
    LoadLeaveFromLeaveManagementForApproveAndReject = eModules.ProjectManager_Leave_Details
    ManageMyTeamExpense = eModules.ProjectManager_Expense_Details
    LoadProjectFromProjectMenu = eModules.ProjectManager_Master_Project
    LoadWorkFromWorkMenu = eModules.ProjectManager_Master_Work
    LoadEmployeeFromEmployeeMenu = eModules.ProjectManager_Master_Employee
End Enum

' Module ids frmExpense gives the project and work screens: from the Organization expenses (20)
' the Organization masters, from the Project Manager expenses (37) the Project Manager masters.
Public Enum E_LoadProject
    RequestMyExpense = eModules.Organization_Master_Project
    Expense = eModules.ProjectManager_Master_Project
End Enum

Public Enum E_LoadWork
    RequestMyExpense = eModules.Organization_Master_Work
    Expense = eModules.ProjectManager_Master_Work
End Enum

' frmEmpProject: opened from the Project Manager's employee master it lists only that manager's
' projects; its Project button opens the Organization project master.
Public Enum enumMenu
    mnu_PAF = eModules.ProjectManager_Master_Employee
    mnu_Dir = eModules.Organization_Master_Project
End Enum

' The employee master frmLogin opens (it checks the rights of module 28 first).
Public Enum ModuleName
    emplloyee = eModules.Organization_Master_Employee
End Enum

' The employee master frmHolidayEmployee opens.
Public Enum FormInitState
    Add = eModules.Organization_Master_Employee
End Enum

Public Enum eModule
    ApproveTimesheet = eModules.ReportingManager_Timesheet_Approve
End Enum

Public Enum eModulesName
    TimesheetCalendar = eModules.ProjectManager_Timesheet_Details
End Enum

' frmMainEnterprise serves editions 3, 4 and 8 (gp_SetMdiEdition); 3 is the SQL Server edition that
' offers Create Database.
Public Enum eLicenseEdition
    TimeTracker_Lite = eEdition.Lite
    TimeTracker_Enterprise_WithPM = eEdition.Enterprise
    TimeTracker_Enterprise_WithoutPM = eEdition.Professional
End Enum

' frmMain's editions; the two beta ones no data holds.
Public Enum EdionType
    Standard_without_versioning = eEdition.Standard
    Online_Trail = eEdition.Online_Standard
    Beta = 13
    Online_beta = 14
End Enum

Public Class clsCore
    Public Enum Edition
        Dralaren = 15
    End Enum
End Class

Public Enum eLicense_Type
    Trial_License = eLicenseType.Trial
    Full_License = eLicenseType.Buy
    FreeEdition = 8
End Enum

Public Enum eLogin
    Trial = eLicenseType.FreeTrial
End Enum

' frmAMCExpired compares lg_LicenseType with it; gp_SetLicenseObject never sets this value.
Public Enum LicenseType
    GroupWare = 9
End Enum

' SystemSettingsChild groups (sspID): DMS holds the DMS/FTP/Link switches, Attachment the DMS folder,
' Attachment(S) the FTP settings, Backup the backup switch and folder.
Public Enum SystemSettingGroup
    DocumentManagement = eSystemSettingsParent.DMS
    DocumentManagement_Document = eSystemSettingsParent.Attachment
    FTPInterface = eSystemSettingsParent.AttachmentS
    DatabaseBackup = eSystemSettingsParent.Backup
End Enum

Public Enum EnumDBNames
    OTReason = eUserParent.OTReason
End Enum

' The Verify buttons of the two control panels write a test file into a folder of their own under
' the path they check (BkTemp, TimeTracker_DMS\DMSTemp); these make and remove that folder, never
' the backup or DMS folder itself.
Partial Class frmBackupControlPanel
    Private Sub wp_CreateDirectory(ByVal FilePath As String)
        IO.Directory.CreateDirectory(FilePath & "\BkTemp")
    End Sub

    Private Sub wp_DeleteDirectory(ByVal FilePath As String)
        If IO.Directory.Exists(FilePath & "\BkTemp") Then IO.Directory.Delete(FilePath & "\BkTemp", True)
    End Sub
End Class

Partial Class frmDMSControlPanel
    Private Sub wp_CreateDirectory(ByVal FilePath As String)
        IO.Directory.CreateDirectory(FilePath & "\TimeTracker_DMS\DMSTemp")
    End Sub

    Private Sub wp_DeleteDirectory(ByVal FilePath As String)
        If IO.Directory.Exists(FilePath & "\TimeTracker_DMS\DMSTemp") Then IO.Directory.Delete(FilePath & "\TimeTracker_DMS\DMSTemp", True)
    End Sub
End Class
