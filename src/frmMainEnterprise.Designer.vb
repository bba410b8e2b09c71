Partial Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainEnterprise))
        Me.mnuEnterprise = New System.Windows.Forms.MenuStrip
        Me.tsmiMy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMyTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSubmitTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMonthView = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiForgotTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpense = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpenseDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpenseSubmit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeaveRequest = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMyReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMyMIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMyProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiChangePassword = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPendingTask = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEntProjectMngr = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMTmsDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMMonthview = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPExpense = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMExpDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMLvDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPProject = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPWork = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPEmployee = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPMMIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiReprtMngr = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMTmsDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMTmsApprove = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMTmsMonthview = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMTmsAppFrgtTms = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMExpense = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMExpDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMExpApprove = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMLvDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMLvApprove = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMMEmployee = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRMMIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAdhocGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAGTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAGMonthview = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrganization = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMEmployee = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSubTask = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMProject = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMWork = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMHoliday = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMParameter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgTimesheetDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgTimesheetMonthview = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgExpense = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgExpDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgLeaveDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgMIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAdmin = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProfileRights = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiIniSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRegisterTo = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiControlPanel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiData = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAttachment = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAttBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAttRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.WizardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmCreateDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiWebSite = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGalbetia = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiwwwTT = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGettingStarted = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOTV = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnterprise.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuEnterprise
        '
        Me.mnuEnterprise.BackColor = System.Drawing.Color.White
        Me.mnuEnterprise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMy, Me.tsmiEntProjectMngr, Me.tsmiReprtMngr, Me.tsmiAdhocGroup, Me.tsmiOrganization, Me.tsmiAdmin, Me.tsmiHelp, Me.tsmiExit})
        Me.mnuEnterprise.Location = New System.Drawing.Point(0, 0)
        Me.mnuEnterprise.Name = "mnuEnterprise"
        Me.mnuEnterprise.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mnuEnterprise.Size = New System.Drawing.Size(1026, 24)
        Me.mnuEnterprise.TabIndex = 1
        Me.mnuEnterprise.Text = "Menu Enterprise"
        '
        'tsmiMy
        '
        Me.tsmiMy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMyTimesheet, Me.tsmiExpense, Me.tsmiLeave, Me.tsmiMyReports, Me.tsmiMyProfile, Me.tsmiChangePassword, Me.tsmiPendingTask})
        Me.tsmiMy.Name = "tsmiMy"
        Me.tsmiMy.Size = New System.Drawing.Size(33, 20)
        Me.tsmiMy.Text = "My"
        '
        'tsmiMyTimesheet
        '
        Me.tsmiMyTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiMyTimesheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDTimesheet, Me.tsmiSubmitTimesheet, Me.tsmiMonthView, Me.tsmiForgotTimesheet})
        Me.tsmiMyTimesheet.Name = "tsmiMyTimesheet"
        Me.tsmiMyTimesheet.Size = New System.Drawing.Size(171, 22)
        Me.tsmiMyTimesheet.Text = "Timesheet"
        '
        'tsmiDTimesheet
        '
        Me.tsmiDTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiDTimesheet.Name = "tsmiDTimesheet"
        Me.tsmiDTimesheet.Size = New System.Drawing.Size(169, 22)
        Me.tsmiDTimesheet.Text = "Details"
        '
        'tsmiSubmitTimesheet
        '
        Me.tsmiSubmitTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiSubmitTimesheet.Name = "tsmiSubmitTimesheet"
        Me.tsmiSubmitTimesheet.Size = New System.Drawing.Size(169, 22)
        Me.tsmiSubmitTimesheet.Text = "Submit"
        '
        'tsmiMonthView
        '
        Me.tsmiMonthView.BackColor = System.Drawing.Color.White
        Me.tsmiMonthView.Name = "tsmiMonthView"
        Me.tsmiMonthView.Size = New System.Drawing.Size(169, 22)
        Me.tsmiMonthView.Text = "Monthview"
        '
        'tsmiForgotTimesheet
        '
        Me.tsmiForgotTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiForgotTimesheet.Name = "tsmiForgotTimesheet"
        Me.tsmiForgotTimesheet.Size = New System.Drawing.Size(169, 22)
        Me.tsmiForgotTimesheet.Text = "Forgot Timesheet"
        '
        'tsmiExpense
        '
        Me.tsmiExpense.BackColor = System.Drawing.Color.White
        Me.tsmiExpense.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExpenseDetail, Me.tsmiExpenseSubmit})
        Me.tsmiExpense.Name = "tsmiExpense"
        Me.tsmiExpense.Size = New System.Drawing.Size(171, 22)
        Me.tsmiExpense.Text = "Expense"
        '
        'tsmiExpenseDetail
        '
        Me.tsmiExpenseDetail.BackColor = System.Drawing.Color.White
        Me.tsmiExpenseDetail.Name = "tsmiExpenseDetail"
        Me.tsmiExpenseDetail.Size = New System.Drawing.Size(117, 22)
        Me.tsmiExpenseDetail.Text = "Details"
        '
        'tsmiExpenseSubmit
        '
        Me.tsmiExpenseSubmit.BackColor = System.Drawing.Color.White
        Me.tsmiExpenseSubmit.Name = "tsmiExpenseSubmit"
        Me.tsmiExpenseSubmit.Size = New System.Drawing.Size(117, 22)
        Me.tsmiExpenseSubmit.Text = "Submit"
        '
        'tsmiLeave
        '
        Me.tsmiLeave.BackColor = System.Drawing.Color.White
        Me.tsmiLeave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLeaveRequest})
        Me.tsmiLeave.Name = "tsmiLeave"
        Me.tsmiLeave.Size = New System.Drawing.Size(171, 22)
        Me.tsmiLeave.Text = "Leave"
        '
        'tsmiLeaveRequest
        '
        Me.tsmiLeaveRequest.BackColor = System.Drawing.Color.White
        Me.tsmiLeaveRequest.Name = "tsmiLeaveRequest"
        Me.tsmiLeaveRequest.Size = New System.Drawing.Size(125, 22)
        Me.tsmiLeaveRequest.Text = "Request"
        '
        'tsmiMyReports
        '
        Me.tsmiMyReports.BackColor = System.Drawing.Color.White
        Me.tsmiMyReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMyReport, Me.tsmiMyMIS})
        Me.tsmiMyReports.Name = "tsmiMyReports"
        Me.tsmiMyReports.Size = New System.Drawing.Size(171, 22)
        Me.tsmiMyReports.Text = "Reports"
        '
        'tsmiMyReport
        '
        Me.tsmiMyReport.BackColor = System.Drawing.Color.White
        Me.tsmiMyReport.Name = "tsmiMyReport"
        Me.tsmiMyReport.Size = New System.Drawing.Size(118, 22)
        Me.tsmiMyReport.Text = "Report"
        '
        'tsmiMyMIS
        '
        Me.tsmiMyMIS.BackColor = System.Drawing.Color.White
        Me.tsmiMyMIS.Name = "tsmiMyMIS"
        Me.tsmiMyMIS.Size = New System.Drawing.Size(118, 22)
        Me.tsmiMyMIS.Text = "MIS"
        '
        'tsmiMyProfile
        '
        Me.tsmiMyProfile.BackColor = System.Drawing.Color.White
        Me.tsmiMyProfile.Name = "tsmiMyProfile"
        Me.tsmiMyProfile.Size = New System.Drawing.Size(171, 22)
        Me.tsmiMyProfile.Text = "My Profile"
        '
        'tsmiChangePassword
        '
        Me.tsmiChangePassword.BackColor = System.Drawing.Color.White
        Me.tsmiChangePassword.Name = "tsmiChangePassword"
        Me.tsmiChangePassword.Size = New System.Drawing.Size(171, 22)
        Me.tsmiChangePassword.Text = "Change Password"
        '
        'tsmiPendingTask
        '
        Me.tsmiPendingTask.BackColor = System.Drawing.Color.White
        Me.tsmiPendingTask.Name = "tsmiPendingTask"
        Me.tsmiPendingTask.Size = New System.Drawing.Size(171, 22)
        Me.tsmiPendingTask.Text = "Pending Task"
        '
        'tsmiEntProjectMngr
        '
        Me.tsmiEntProjectMngr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTimesheet, Me.tsmiPExpense, Me.tsmiPLeave, Me.tsmiProMaster, Me.tsmiPMReports})
        Me.tsmiEntProjectMngr.Name = "tsmiEntProjectMngr"
        Me.tsmiEntProjectMngr.Size = New System.Drawing.Size(98, 20)
        Me.tsmiEntProjectMngr.Text = "Project Manager"
        '
        'tsmiTimesheet
        '
        Me.tsmiTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiTimesheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPMTmsDetails, Me.tsmiPMMonthview})
        Me.tsmiTimesheet.Name = "tsmiTimesheet"
        Me.tsmiTimesheet.Size = New System.Drawing.Size(134, 22)
        Me.tsmiTimesheet.Text = "Timesheet"
        '
        'tsmiPMTmsDetails
        '
        Me.tsmiPMTmsDetails.BackColor = System.Drawing.Color.White
        Me.tsmiPMTmsDetails.Name = "tsmiPMTmsDetails"
        Me.tsmiPMTmsDetails.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPMTmsDetails.Text = "Details"
        '
        'tsmiPMMonthview
        '
        Me.tsmiPMMonthview.BackColor = System.Drawing.Color.White
        Me.tsmiPMMonthview.Name = "tsmiPMMonthview"
        Me.tsmiPMMonthview.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPMMonthview.Text = "Monthview"
        '
        'tsmiPExpense
        '
        Me.tsmiPExpense.BackColor = System.Drawing.Color.White
        Me.tsmiPExpense.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPMExpDetails})
        Me.tsmiPExpense.Name = "tsmiPExpense"
        Me.tsmiPExpense.Size = New System.Drawing.Size(134, 22)
        Me.tsmiPExpense.Text = "Expense"
        '
        'tsmiPMExpDetails
        '
        Me.tsmiPMExpDetails.BackColor = System.Drawing.Color.White
        Me.tsmiPMExpDetails.Name = "tsmiPMExpDetails"
        Me.tsmiPMExpDetails.Size = New System.Drawing.Size(117, 22)
        Me.tsmiPMExpDetails.Text = "Details"
        '
        'tsmiPLeave
        '
        Me.tsmiPLeave.BackColor = System.Drawing.Color.White
        Me.tsmiPLeave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPMLvDetails})
        Me.tsmiPLeave.Name = "tsmiPLeave"
        Me.tsmiPLeave.Size = New System.Drawing.Size(134, 22)
        Me.tsmiPLeave.Text = "Leave"
        '
        'tsmiPMLvDetails
        '
        Me.tsmiPMLvDetails.BackColor = System.Drawing.Color.White
        Me.tsmiPMLvDetails.Name = "tsmiPMLvDetails"
        Me.tsmiPMLvDetails.Size = New System.Drawing.Size(117, 22)
        Me.tsmiPMLvDetails.Text = "Details"
        '
        'tsmiProMaster
        '
        Me.tsmiProMaster.BackColor = System.Drawing.Color.White
        Me.tsmiProMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPProject, Me.tsmiPWork, Me.tsmiPEmployee})
        Me.tsmiProMaster.Name = "tsmiProMaster"
        Me.tsmiProMaster.Size = New System.Drawing.Size(134, 22)
        Me.tsmiProMaster.Text = "Master"
        '
        'tsmiPProject
        '
        Me.tsmiPProject.BackColor = System.Drawing.Color.White
        Me.tsmiPProject.Name = "tsmiPProject"
        Me.tsmiPProject.Size = New System.Drawing.Size(131, 22)
        Me.tsmiPProject.Text = "Project"
        '
        'tsmiPWork
        '
        Me.tsmiPWork.BackColor = System.Drawing.Color.White
        Me.tsmiPWork.Name = "tsmiPWork"
        Me.tsmiPWork.Size = New System.Drawing.Size(131, 22)
        Me.tsmiPWork.Text = "Work"
        '
        'tsmiPEmployee
        '
        Me.tsmiPEmployee.BackColor = System.Drawing.Color.White
        Me.tsmiPEmployee.Name = "tsmiPEmployee"
        Me.tsmiPEmployee.Size = New System.Drawing.Size(131, 22)
        Me.tsmiPEmployee.Text = "Employee"
        '
        'tsmiPMReports
        '
        Me.tsmiPMReports.BackColor = System.Drawing.Color.White
        Me.tsmiPMReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPMReport, Me.tsmiPMMIS})
        Me.tsmiPMReports.Name = "tsmiPMReports"
        Me.tsmiPMReports.Size = New System.Drawing.Size(134, 22)
        Me.tsmiPMReports.Text = "Reports"
        '
        'tsmiPMReport
        '
        Me.tsmiPMReport.BackColor = System.Drawing.Color.White
        Me.tsmiPMReport.Name = "tsmiPMReport"
        Me.tsmiPMReport.Size = New System.Drawing.Size(118, 22)
        Me.tsmiPMReport.Text = "Report"
        '
        'tsmiPMMIS
        '
        Me.tsmiPMMIS.BackColor = System.Drawing.Color.White
        Me.tsmiPMMIS.Name = "tsmiPMMIS"
        Me.tsmiPMMIS.Size = New System.Drawing.Size(118, 22)
        Me.tsmiPMMIS.Text = "MIS"
        '
        'tsmiReprtMngr
        '
        Me.tsmiReprtMngr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRMTimesheet, Me.tsmiRMExpense, Me.tsmiRMLeave, Me.tsmiRMMaster, Me.tsmiRMReports})
        Me.tsmiReprtMngr.Name = "tsmiReprtMngr"
        Me.tsmiReprtMngr.Size = New System.Drawing.Size(111, 20)
        Me.tsmiReprtMngr.Text = "Reporting Manager"
        '
        'tsmiRMTimesheet
        '
        Me.tsmiRMTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiRMTimesheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRMTmsDetails, Me.tsmiRMTmsApprove, Me.tsmiRMTmsMonthview, Me.tsmiRMTmsAppFrgtTms})
        Me.tsmiRMTimesheet.Name = "tsmiRMTimesheet"
        Me.tsmiRMTimesheet.Size = New System.Drawing.Size(134, 22)
        Me.tsmiRMTimesheet.Text = "Timesheet"
        '
        'tsmiRMTmsDetails
        '
        Me.tsmiRMTmsDetails.BackColor = System.Drawing.Color.White
        Me.tsmiRMTmsDetails.Name = "tsmiRMTmsDetails"
        Me.tsmiRMTmsDetails.Size = New System.Drawing.Size(213, 22)
        Me.tsmiRMTmsDetails.Text = "Details"
        '
        'tsmiRMTmsApprove
        '
        Me.tsmiRMTmsApprove.BackColor = System.Drawing.Color.White
        Me.tsmiRMTmsApprove.Name = "tsmiRMTmsApprove"
        Me.tsmiRMTmsApprove.Size = New System.Drawing.Size(213, 22)
        Me.tsmiRMTmsApprove.Text = "Approve"
        '
        'tsmiRMTmsMonthview
        '
        Me.tsmiRMTmsMonthview.BackColor = System.Drawing.Color.White
        Me.tsmiRMTmsMonthview.Name = "tsmiRMTmsMonthview"
        Me.tsmiRMTmsMonthview.Size = New System.Drawing.Size(213, 22)
        Me.tsmiRMTmsMonthview.Text = "Monthview"
        '
        'tsmiRMTmsAppFrgtTms
        '
        Me.tsmiRMTmsAppFrgtTms.BackColor = System.Drawing.Color.White
        Me.tsmiRMTmsAppFrgtTms.Name = "tsmiRMTmsAppFrgtTms"
        Me.tsmiRMTmsAppFrgtTms.Size = New System.Drawing.Size(213, 22)
        Me.tsmiRMTmsAppFrgtTms.Text = "Approve Forgot Timesheet"
        '
        'tsmiRMExpense
        '
        Me.tsmiRMExpense.BackColor = System.Drawing.Color.White
        Me.tsmiRMExpense.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRMExpDetails, Me.tsmiRMExpApprove})
        Me.tsmiRMExpense.Name = "tsmiRMExpense"
        Me.tsmiRMExpense.Size = New System.Drawing.Size(134, 22)
        Me.tsmiRMExpense.Text = "Expense"
        '
        'tsmiRMExpDetails
        '
        Me.tsmiRMExpDetails.BackColor = System.Drawing.Color.White
        Me.tsmiRMExpDetails.Name = "tsmiRMExpDetails"
        Me.tsmiRMExpDetails.Size = New System.Drawing.Size(126, 22)
        Me.tsmiRMExpDetails.Text = "Details"
        '
        'tsmiRMExpApprove
        '
        Me.tsmiRMExpApprove.BackColor = System.Drawing.Color.White
        Me.tsmiRMExpApprove.Name = "tsmiRMExpApprove"
        Me.tsmiRMExpApprove.Size = New System.Drawing.Size(126, 22)
        Me.tsmiRMExpApprove.Text = "Approve"
        '
        'tsmiRMLeave
        '
        Me.tsmiRMLeave.BackColor = System.Drawing.Color.White
        Me.tsmiRMLeave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRMLvDetails, Me.tsmiRMLvApprove})
        Me.tsmiRMLeave.Name = "tsmiRMLeave"
        Me.tsmiRMLeave.Size = New System.Drawing.Size(134, 22)
        Me.tsmiRMLeave.Text = "Leave"
        '
        'tsmiRMLvDetails
        '
        Me.tsmiRMLvDetails.BackColor = System.Drawing.Color.White
        Me.tsmiRMLvDetails.Name = "tsmiRMLvDetails"
        Me.tsmiRMLvDetails.Size = New System.Drawing.Size(126, 22)
        Me.tsmiRMLvDetails.Text = "Details"
        '
        'tsmiRMLvApprove
        '
        Me.tsmiRMLvApprove.BackColor = System.Drawing.Color.White
        Me.tsmiRMLvApprove.Name = "tsmiRMLvApprove"
        Me.tsmiRMLvApprove.Size = New System.Drawing.Size(126, 22)
        Me.tsmiRMLvApprove.Text = "Approve"
        '
        'tsmiRMMaster
        '
        Me.tsmiRMMaster.BackColor = System.Drawing.Color.White
        Me.tsmiRMMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRMMEmployee})
        Me.tsmiRMMaster.Name = "tsmiRMMaster"
        Me.tsmiRMMaster.Size = New System.Drawing.Size(134, 22)
        Me.tsmiRMMaster.Text = "Master"
        '
        'tsmiRMMEmployee
        '
        Me.tsmiRMMEmployee.BackColor = System.Drawing.Color.White
        Me.tsmiRMMEmployee.Name = "tsmiRMMEmployee"
        Me.tsmiRMMEmployee.Size = New System.Drawing.Size(131, 22)
        Me.tsmiRMMEmployee.Text = "Employee"
        '
        'tsmiRMReports
        '
        Me.tsmiRMReports.BackColor = System.Drawing.Color.White
        Me.tsmiRMReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRMReport, Me.tsmiRMMIS})
        Me.tsmiRMReports.Name = "tsmiRMReports"
        Me.tsmiRMReports.Size = New System.Drawing.Size(134, 22)
        Me.tsmiRMReports.Text = "Reports"
        '
        'tsmiRMReport
        '
        Me.tsmiRMReport.Name = "tsmiRMReport"
        Me.tsmiRMReport.Size = New System.Drawing.Size(118, 22)
        Me.tsmiRMReport.Text = "Report"
        '
        'tsmiRMMIS
        '
        Me.tsmiRMMIS.BackColor = System.Drawing.Color.White
        Me.tsmiRMMIS.Name = "tsmiRMMIS"
        Me.tsmiRMMIS.Size = New System.Drawing.Size(118, 22)
        Me.tsmiRMMIS.Text = "MIS"
        '
        'tsmiAdhocGroup
        '
        Me.tsmiAdhocGroup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAGTimesheet, Me.tsmiAGMonthview})
        Me.tsmiAdhocGroup.Name = "tsmiAdhocGroup"
        Me.tsmiAdhocGroup.Size = New System.Drawing.Size(81, 20)
        Me.tsmiAdhocGroup.Text = "Adhoc Group"
        '
        'tsmiAGTimesheet
        '
        Me.tsmiAGTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiAGTimesheet.Name = "tsmiAGTimesheet"
        Me.tsmiAGTimesheet.Size = New System.Drawing.Size(137, 22)
        Me.tsmiAGTimesheet.Text = "Timesheet"
        '
        'tsmiAGMonthview
        '
        Me.tsmiAGMonthview.BackColor = System.Drawing.Color.White
        Me.tsmiAGMonthview.Name = "tsmiAGMonthview"
        Me.tsmiAGMonthview.Size = New System.Drawing.Size(137, 22)
        Me.tsmiAGMonthview.Text = "Monthview"
        '
        'tsmiOrganization
        '
        Me.tsmiOrganization.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOrgMaster, Me.tsmiOrgTimesheet, Me.tsmiOrgExpense, Me.tsmiOrgLeave, Me.tsmiOrgReports})
        Me.tsmiOrganization.Name = "tsmiOrganization"
        Me.tsmiOrganization.Size = New System.Drawing.Size(80, 20)
        Me.tsmiOrganization.Text = "Organization"
        '
        'tsmiOrgMaster
        '
        Me.tsmiOrgMaster.BackColor = System.Drawing.Color.White
        Me.tsmiOrgMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMEmployee, Me.tsmiTask, Me.tsmiSubTask, Me.tsmiMProject, Me.tsmiMWork, Me.tsmiMHoliday, Me.tsmiMLeave, Me.tsmiMParameter})
        Me.tsmiOrgMaster.Name = "tsmiOrgMaster"
        Me.tsmiOrgMaster.Size = New System.Drawing.Size(134, 22)
        Me.tsmiOrgMaster.Text = "Master"
        '
        'tsmiMEmployee
        '
        Me.tsmiMEmployee.BackColor = System.Drawing.Color.White
        Me.tsmiMEmployee.Name = "tsmiMEmployee"
        Me.tsmiMEmployee.Size = New System.Drawing.Size(135, 22)
        Me.tsmiMEmployee.Text = "Employee"
        '
        'tsmiTask
        '
        Me.tsmiTask.BackColor = System.Drawing.Color.White
        Me.tsmiTask.Name = "tsmiTask"
        Me.tsmiTask.Size = New System.Drawing.Size(135, 22)
        Me.tsmiTask.Text = "Task"
        '
        'tsmiSubTask
        '
        Me.tsmiSubTask.BackColor = System.Drawing.Color.White
        Me.tsmiSubTask.Name = "tsmiSubTask"
        Me.tsmiSubTask.Size = New System.Drawing.Size(135, 22)
        Me.tsmiSubTask.Text = "SubTask"
        '
        'tsmiMProject
        '
        Me.tsmiMProject.BackColor = System.Drawing.Color.White
        Me.tsmiMProject.Name = "tsmiMProject"
        Me.tsmiMProject.Size = New System.Drawing.Size(135, 22)
        Me.tsmiMProject.Text = "Project"
        '
        'tsmiMWork
        '
        Me.tsmiMWork.BackColor = System.Drawing.Color.White
        Me.tsmiMWork.Name = "tsmiMWork"
        Me.tsmiMWork.Size = New System.Drawing.Size(135, 22)
        Me.tsmiMWork.Text = "Work"
        '
        'tsmiMHoliday
        '
        Me.tsmiMHoliday.BackColor = System.Drawing.Color.White
        Me.tsmiMHoliday.Name = "tsmiMHoliday"
        Me.tsmiMHoliday.Size = New System.Drawing.Size(135, 22)
        Me.tsmiMHoliday.Text = "Holiday"
        '
        'tsmiMLeave
        '
        Me.tsmiMLeave.BackColor = System.Drawing.Color.White
        Me.tsmiMLeave.Name = "tsmiMLeave"
        Me.tsmiMLeave.Size = New System.Drawing.Size(135, 22)
        Me.tsmiMLeave.Text = "Leave"
        '
        'tsmiMParameter
        '
        Me.tsmiMParameter.BackColor = System.Drawing.Color.White
        Me.tsmiMParameter.Name = "tsmiMParameter"
        Me.tsmiMParameter.Size = New System.Drawing.Size(135, 22)
        Me.tsmiMParameter.Text = "Parameter"
        '
        'tsmiOrgTimesheet
        '
        Me.tsmiOrgTimesheet.BackColor = System.Drawing.Color.White
        Me.tsmiOrgTimesheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOrgTimesheetDetails, Me.tsmiOrgTimesheetMonthview})
        Me.tsmiOrgTimesheet.Name = "tsmiOrgTimesheet"
        Me.tsmiOrgTimesheet.Size = New System.Drawing.Size(134, 22)
        Me.tsmiOrgTimesheet.Text = "Timesheet"
        '
        'tsmiOrgTimesheetDetails
        '
        Me.tsmiOrgTimesheetDetails.BackColor = System.Drawing.Color.White
        Me.tsmiOrgTimesheetDetails.Name = "tsmiOrgTimesheetDetails"
        Me.tsmiOrgTimesheetDetails.Size = New System.Drawing.Size(140, 22)
        Me.tsmiOrgTimesheetDetails.Text = "Details"
        '
        'tsmiOrgTimesheetMonthview
        '
        Me.tsmiOrgTimesheetMonthview.BackColor = System.Drawing.Color.White
        Me.tsmiOrgTimesheetMonthview.Name = "tsmiOrgTimesheetMonthview"
        Me.tsmiOrgTimesheetMonthview.Size = New System.Drawing.Size(140, 22)
        Me.tsmiOrgTimesheetMonthview.Text = "Month View"
        '
        'tsmiOrgExpense
        '
        Me.tsmiOrgExpense.BackColor = System.Drawing.Color.White
        Me.tsmiOrgExpense.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOrgExpDetails})
        Me.tsmiOrgExpense.Name = "tsmiOrgExpense"
        Me.tsmiOrgExpense.Size = New System.Drawing.Size(134, 22)
        Me.tsmiOrgExpense.Text = "Expense"
        '
        'tsmiOrgExpDetails
        '
        Me.tsmiOrgExpDetails.BackColor = System.Drawing.Color.White
        Me.tsmiOrgExpDetails.Name = "tsmiOrgExpDetails"
        Me.tsmiOrgExpDetails.Size = New System.Drawing.Size(117, 22)
        Me.tsmiOrgExpDetails.Text = "Details"
        '
        'tsmiOrgLeave
        '
        Me.tsmiOrgLeave.BackColor = System.Drawing.Color.White
        Me.tsmiOrgLeave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOrgLeaveDetails})
        Me.tsmiOrgLeave.Name = "tsmiOrgLeave"
        Me.tsmiOrgLeave.Size = New System.Drawing.Size(134, 22)
        Me.tsmiOrgLeave.Text = "Leave"
        '
        'tsmiOrgLeaveDetails
        '
        Me.tsmiOrgLeaveDetails.BackColor = System.Drawing.Color.White
        Me.tsmiOrgLeaveDetails.Name = "tsmiOrgLeaveDetails"
        Me.tsmiOrgLeaveDetails.Size = New System.Drawing.Size(117, 22)
        Me.tsmiOrgLeaveDetails.Text = "Details"
        '
        'tsmiOrgReports
        '
        Me.tsmiOrgReports.BackColor = System.Drawing.Color.White
        Me.tsmiOrgReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOrgReport, Me.tsmiOrgMIS})
        Me.tsmiOrgReports.Name = "tsmiOrgReports"
        Me.tsmiOrgReports.Size = New System.Drawing.Size(134, 22)
        Me.tsmiOrgReports.Text = "Reports"
        '
        'tsmiOrgReport
        '
        Me.tsmiOrgReport.Name = "tsmiOrgReport"
        Me.tsmiOrgReport.Size = New System.Drawing.Size(118, 22)
        Me.tsmiOrgReport.Text = "Report"
        '
        'tsmiOrgMIS
        '
        Me.tsmiOrgMIS.BackColor = System.Drawing.Color.White
        Me.tsmiOrgMIS.Name = "tsmiOrgMIS"
        Me.tsmiOrgMIS.Size = New System.Drawing.Size(118, 22)
        Me.tsmiOrgMIS.Text = "MIS"
        '
        'tsmiAdmin
        '
        Me.tsmiAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiProfileRights, Me.tsmiSettings, Me.tsmiData, Me.tsmiAttachment, Me.WizardToolStripMenuItem, Me.tsmCreateDatabase})
        Me.tsmiAdmin.Name = "tsmiAdmin"
        Me.tsmiAdmin.Size = New System.Drawing.Size(48, 20)
        Me.tsmiAdmin.Text = "Admin"
        '
        'tsmiProfileRights
        '
        Me.tsmiProfileRights.BackColor = System.Drawing.Color.White
        Me.tsmiProfileRights.Name = "tsmiProfileRights"
        Me.tsmiProfileRights.Size = New System.Drawing.Size(167, 22)
        Me.tsmiProfileRights.Text = "Profile Rights"
        '
        'tsmiSettings
        '
        Me.tsmiSettings.BackColor = System.Drawing.Color.White
        Me.tsmiSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiIniSettings, Me.tsmiRegisterTo, Me.tsmiControlPanel})
        Me.tsmiSettings.Name = "tsmiSettings"
        Me.tsmiSettings.Size = New System.Drawing.Size(167, 22)
        Me.tsmiSettings.Text = "Settings"
        '
        'tsmiIniSettings
        '
        Me.tsmiIniSettings.BackColor = System.Drawing.Color.White
        Me.tsmiIniSettings.Name = "tsmiIniSettings"
        Me.tsmiIniSettings.Size = New System.Drawing.Size(152, 22)
        Me.tsmiIniSettings.Text = "INI Settings"
        '
        'tsmiRegisterTo
        '
        Me.tsmiRegisterTo.BackColor = System.Drawing.Color.White
        Me.tsmiRegisterTo.Name = "tsmiRegisterTo"
        Me.tsmiRegisterTo.Size = New System.Drawing.Size(152, 22)
        Me.tsmiRegisterTo.Text = "Registered To"
        '
        'tsmiControlPanel
        '
        Me.tsmiControlPanel.BackColor = System.Drawing.Color.White
        Me.tsmiControlPanel.Name = "tsmiControlPanel"
        Me.tsmiControlPanel.Size = New System.Drawing.Size(152, 22)
        Me.tsmiControlPanel.Text = "Control Panel"
        '
        'tsmiData
        '
        Me.tsmiData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBackup, Me.tsmiRestore})
        Me.tsmiData.Name = "tsmiData"
        Me.tsmiData.Size = New System.Drawing.Size(167, 22)
        Me.tsmiData.Text = "Data"
        '
        'tsmiBackup
        '
        Me.tsmiBackup.Name = "tsmiBackup"
        Me.tsmiBackup.Size = New System.Drawing.Size(123, 22)
        Me.tsmiBackup.Text = "Backup"
        '
        'tsmiRestore
        '
        Me.tsmiRestore.Name = "tsmiRestore"
        Me.tsmiRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmiRestore.Text = "Restore"
        '
        'tsmiAttachment
        '
        Me.tsmiAttachment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAttBackup, Me.tsmiAttRestore})
        Me.tsmiAttachment.Name = "tsmiAttachment"
        Me.tsmiAttachment.Size = New System.Drawing.Size(167, 22)
        Me.tsmiAttachment.Text = "Attachment"
        '
        'tsmiAttBackup
        '
        Me.tsmiAttBackup.Name = "tsmiAttBackup"
        Me.tsmiAttBackup.Size = New System.Drawing.Size(123, 22)
        Me.tsmiAttBackup.Text = "Backup"
        '
        'tsmiAttRestore
        '
        Me.tsmiAttRestore.Name = "tsmiAttRestore"
        Me.tsmiAttRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmiAttRestore.Text = "Restore"
        '
        'WizardToolStripMenuItem
        '
        Me.WizardToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.WizardToolStripMenuItem.Name = "WizardToolStripMenuItem"
        Me.WizardToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.WizardToolStripMenuItem.Text = "Wizard"
        Me.WizardToolStripMenuItem.Visible = False
        '
        'tsmCreateDatabase
        '
        Me.tsmCreateDatabase.Name = "tsmCreateDatabase"
        Me.tsmCreateDatabase.Size = New System.Drawing.Size(167, 22)
        Me.tsmCreateDatabase.Text = "Create Database"
        Me.tsmCreateDatabase.Visible = False
        '
        'tsmiHelp
        '
        Me.tsmiHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWebSite, Me.tsmiGettingStarted, Me.tsmiOTV})
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(40, 20)
        Me.tsmiHelp.Text = "Help"
        '
        'tsmiWebSite
        '
        Me.tsmiWebSite.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiGalbetia, Me.tsmiwwwTT})
        Me.tsmiWebSite.Name = "tsmiWebSite"
        Me.tsmiWebSite.Size = New System.Drawing.Size(191, 22)
        Me.tsmiWebSite.Text = "Website"
        '
        'tsmiGalbetia
        '
        Me.tsmiGalbetia.Name = "tsmiGalbetia"
        Me.tsmiGalbetia.Size = New System.Drawing.Size(216, 22)
        Me.tsmiGalbetia.Text = "Free apps - Spinsolite.example"
        '
        'tsmiwwwTT
        '
        Me.tsmiwwwTT.Name = "tsmiwwwTT"
        Me.tsmiwwwTT.Size = New System.Drawing.Size(216, 22)
        Me.tsmiwwwTT.Text = "Licensed apps - Galbetia.example"
        '
        'tsmiGettingStarted
        '
        Me.tsmiGettingStarted.Name = "tsmiGettingStarted"
        Me.tsmiGettingStarted.Size = New System.Drawing.Size(191, 22)
        Me.tsmiGettingStarted.Text = "Getting Started"
        '
        'tsmiOTV
        '
        Me.tsmiOTV.Name = "tsmiOTV"
        Me.tsmiOTV.Size = New System.Drawing.Size(191, 22)
        Me.tsmiOTV.Text = "Online Tutorial (Video)"
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(37, 20)
        Me.tsmiExit.Text = "Exit"
        '
        'frmMainEnterprise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Main_Menu
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1026, 744)
        Me.Controls.Add(Me.mnuEnterprise)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuEnterprise
        Me.Name = "frmMainEnterprise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Time Tracker"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuEnterprise.ResumeLayout(False)
        Me.mnuEnterprise.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
