Partial Class frmTimeSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the screen's controls: the toolstrip TlStrip, the day header ugbDetails, the day view
    ''' udvDay with its context menu cmsAdd, and the explorer bar uebMyTimesheet whose groups keep the
    ''' order wp_SetControlEdition reads (0 General, 1 Attachment, 2 Link, 3 FTP, 4 OT Reason,
    ''' 5 Expense, 6 Summary). The month calendar and the day view share one calendar info and look, so
    ''' the day picked in umvmMonth is the day udvDay shows and the day looks the code colours show.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.ttTimeSheet = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttDayview = New System.Windows.Forms.ToolTip(Me.components)
        Me.epTimesheet = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton
        Me.tssAdd = New System.Windows.Forms.ToolStripSeparator
        Me.tsbEdit = New System.Windows.Forms.ToolStripButton
        Me.tssEdit = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tsbQukLnk = New System.Windows.Forms.ToolStripSplitButton
        Me.tsmiTimesheetQlnk = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQlSubmit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQlCheckStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpQl = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQlExpDet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQlLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRequestQl = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOpenAtt = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRecentTask = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask3 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask5 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask6 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask7 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask8 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask9 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTask10 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsSeeMore = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiTimesheet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSubmit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiApprove = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiChekcStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpnese = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpenseDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeave = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRequest = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeaveApprove = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsLeaveDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiLvDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblSheet = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblStatusRejected = New System.Windows.Forms.Label
        Me.lblStatusApproved = New System.Windows.Forms.Label
        Me.picLock = New System.Windows.Forms.PictureBox
        Me.btnPrev = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblDateRange = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblHoliday = New System.Windows.Forms.Label
        Me.lblLeaveDisplay = New System.Windows.Forms.Label
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.btnSeeMore = New System.Windows.Forms.Button
        Me.udvDay = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.uebMyTimesheet = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.uebccGeneral = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnPreMonth = New System.Windows.Forms.Button
        Me.btnNxtMnth = New System.Windows.Forms.Button
        Me.umvmMonth = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.lblNotes = New System.Windows.Forms.Label
        Me.btnNotes = New System.Windows.Forms.Button
        Me.uteNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblTotal = New System.Windows.Forms.Label
        Me.llOtHrs = New System.Windows.Forms.LinkLabel
        Me.lblOvertimeReason = New System.Windows.Forms.Label
        Me.lblAtt = New System.Windows.Forms.Label
        Me.lblimgExpense = New System.Windows.Forms.Label
        Me.lblLeave = New System.Windows.Forms.Label
        Me.uebccAttachment = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnAddAtt = New System.Windows.Forms.Button
        Me.btnViewAtt = New System.Windows.Forms.Button
        Me.btnDelAtt = New System.Windows.Forms.Button
        Me.grdAttachment = New System.Windows.Forms.DataGridView
        Me.uebccLink = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnAddLink = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.btnDeleteLink = New System.Windows.Forms.Button
        Me.grdLink = New System.Windows.Forms.DataGridView
        Me.uebccFTP = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnAddFTP = New System.Windows.Forms.Button
        Me.btnViewFTP = New System.Windows.Forms.Button
        Me.btnDeleteFTP = New System.Windows.Forms.Button
        Me.grdFTP = New System.Windows.Forms.DataGridView
        Me.uebccOTReason = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnEditOTRsn = New System.Windows.Forms.Button
        Me.btnDeleteOTRsn = New System.Windows.Forms.Button
        Me.grdOTReason = New System.Windows.Forms.DataGridView
        Me.uebccExpense = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lblExpStatus = New System.Windows.Forms.Label
        Me.grdExpense = New System.Windows.Forms.DataGridView
        Me.uebccSummary = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lblProjectSummary = New System.Windows.Forms.Label
        Me.grdProjectSummary = New System.Windows.Forms.DataGridView
        Me.lbltaskSummary = New System.Windows.Forms.Label
        Me.grdTaskSummary = New System.Windows.Forms.DataGridView
        Me.TlStrip.SuspendLayout()
        Me.cmsAdd.SuspendLayout()
        Me.cmsSeeMore.SuspendLayout()
        Me.cmsLeaveDelete.SuspendLayout()
        Me.ugbDetails.SuspendLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uebMyTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebMyTimesheet.SuspendLayout()
        Me.uebccGeneral.SuspendLayout()
        CType(Me.umvmMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccAttachment.SuspendLayout()
        Me.uebccLink.SuspendLayout()
        Me.uebccFTP.SuspendLayout()
        Me.uebccOTReason.SuspendLayout()
        Me.uebccExpense.SuspendLayout()
        Me.uebccSummary.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.AllowAllDayEvents = False
        '
        'epTimesheet
        '
        Me.epTimesheet.ContainerControl = Me
        '
        'TlStrip
        '
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.tsbAdd, Me.tssAdd, Me.tsbEdit, Me.tssEdit, Me.tsbDelete, Me.tssDelete, Me.btnSave, Me.tssSave, Me.btnClose, Me.tsbQukLnk})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1028, 25)
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Visible = False
        '
        'tsbAdd
        '
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Text = "Add"
        '
        'tssAdd
        '
        Me.tssAdd.Name = "tssAdd"
        '
        'tsbEdit
        '
        Me.tsbEdit.Name = "tsbEdit"
        Me.tsbEdit.Text = "Edit"
        '
        'tssEdit
        '
        Me.tssEdit.Name = "tssEdit"
        '
        'tsbDelete
        '
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Text = "Delete"
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        '
        'tsbQukLnk
        '
        Me.tsbQukLnk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTimesheetQlnk, Me.tsmiExpQl, Me.tsmiQlLeave})
        Me.tsbQukLnk.Name = "tsbQukLnk"
        Me.tsbQukLnk.Text = "Quick Link"
        '
        'tsmiTimesheetQlnk
        '
        Me.tsmiTimesheetQlnk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQlSubmit, Me.tsmiQlCheckStatus})
        Me.tsmiTimesheetQlnk.Name = "tsmiTimesheetQlnk"
        Me.tsmiTimesheetQlnk.Text = "Timesheet"
        '
        'tsmiQlSubmit
        '
        Me.tsmiQlSubmit.Name = "tsmiQlSubmit"
        Me.tsmiQlSubmit.Text = "Submit"
        '
        'tsmiQlCheckStatus
        '
        Me.tsmiQlCheckStatus.Name = "tsmiQlCheckStatus"
        Me.tsmiQlCheckStatus.Text = "Check Status"
        '
        'tsmiExpQl
        '
        Me.tsmiExpQl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQlExpDet})
        Me.tsmiExpQl.Name = "tsmiExpQl"
        Me.tsmiExpQl.Text = "Expense"
        '
        'tsmiQlExpDet
        '
        Me.tsmiQlExpDet.Name = "tsmiQlExpDet"
        Me.tsmiQlExpDet.Text = "Details"
        '
        'tsmiQlLeave
        '
        Me.tsmiQlLeave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRequestQl})
        Me.tsmiQlLeave.Name = "tsmiQlLeave"
        Me.tsmiQlLeave.Text = "Leave"
        '
        'tsmiRequestQl
        '
        Me.tsmiRequestQl.Name = "tsmiRequestQl"
        Me.tsmiRequestQl.Text = "Request"
        '
        'cmsAdd
        '
        Me.cmsAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdd, Me.tsmEdit, Me.tsmDelete, Me.tsmOpenAtt, Me.tsmiRecentTask})
        Me.cmsAdd.Name = "cmsAdd"
        '
        'tsmAdd
        '
        Me.tsmAdd.Name = "tsmAdd"
        Me.tsmAdd.Text = "Add"
        '
        'tsmEdit
        '
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Text = "Edit"
        '
        'tsmDelete
        '
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Text = "Delete"
        '
        'tsmOpenAtt
        '
        Me.tsmOpenAtt.Name = "tsmOpenAtt"
        Me.tsmOpenAtt.Text = "Open Attachment"
        Me.tsmOpenAtt.Visible = False
        '
        'tsmiRecentTask
        '
        Me.tsmiRecentTask.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTask1, Me.tsmiTask2, Me.tsmiTask3, Me.tsmiTask4, Me.tsmiTask5, Me.tsmiTask6, Me.tsmiTask7, Me.tsmiTask8, Me.tsmiTask9, Me.tsmiTask10})
        Me.tsmiRecentTask.Name = "tsmiRecentTask"
        Me.tsmiRecentTask.Text = "Recent Task"
        Me.tsmiRecentTask.Visible = False
        '
        'tsmiTask1 .. tsmiTask10
        '
        Me.tsmiTask1.Name = "tsmiTask1"
        Me.tsmiTask2.Name = "tsmiTask2"
        Me.tsmiTask3.Name = "tsmiTask3"
        Me.tsmiTask4.Name = "tsmiTask4"
        Me.tsmiTask5.Name = "tsmiTask5"
        Me.tsmiTask6.Name = "tsmiTask6"
        Me.tsmiTask7.Name = "tsmiTask7"
        Me.tsmiTask8.Name = "tsmiTask8"
        Me.tsmiTask9.Name = "tsmiTask9"
        Me.tsmiTask10.Name = "tsmiTask10"
        '
        'cmsSeeMore
        '
        Me.cmsSeeMore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTimesheet, Me.tsmiExpnese, Me.tsmiLeave})
        Me.cmsSeeMore.Name = "cmsSeeMore"
        '
        'tsmiTimesheet
        '
        Me.tsmiTimesheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSubmit, Me.tsmiApprove, Me.tsmiChekcStatus})
        Me.tsmiTimesheet.Name = "tsmiTimesheet"
        Me.tsmiTimesheet.Text = "Timesheet"
        '
        'tsmiSubmit
        '
        Me.tsmiSubmit.Name = "tsmiSubmit"
        Me.tsmiSubmit.Text = "Submit"
        '
        'tsmiApprove
        '
        Me.tsmiApprove.Name = "tsmiApprove"
        Me.tsmiApprove.Text = "Approve"
        '
        'tsmiChekcStatus
        '
        Me.tsmiChekcStatus.Name = "tsmiChekcStatus"
        Me.tsmiChekcStatus.Text = "Check Status"
        '
        'tsmiExpnese
        '
        Me.tsmiExpnese.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExpenseDetail})
        Me.tsmiExpnese.Name = "tsmiExpnese"
        Me.tsmiExpnese.Text = "Expense"
        '
        'tsmiExpenseDetail
        '
        Me.tsmiExpenseDetail.Name = "tsmiExpenseDetail"
        Me.tsmiExpenseDetail.Text = "Details"
        '
        'tsmiLeave
        '
        Me.tsmiLeave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRequest, Me.tsmiLeaveApprove})
        Me.tsmiLeave.Name = "tsmiLeave"
        Me.tsmiLeave.Text = "Leave"
        '
        'tsmiRequest
        '
        Me.tsmiRequest.Name = "tsmiRequest"
        Me.tsmiRequest.Text = "Request"
        '
        'tsmiLeaveApprove
        '
        Me.tsmiLeaveApprove.Name = "tsmiLeaveApprove"
        Me.tsmiLeaveApprove.Text = "Approve"
        '
        'cmsLeaveDelete
        '
        Me.cmsLeaveDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLvDelete})
        Me.cmsLeaveDelete.Name = "cmsLeaveDelete"
        '
        'tsmiLvDelete
        '
        Me.tsmiLvDelete.Name = "tsmiLvDelete"
        Me.tsmiLvDelete.Text = "Delete Leave"
        Me.tsmiLvDelete.Visible = False
        '
        'ugbDetails
        '
        Me.ugbDetails.Controls.Add(Me.lblTime)
        Me.ugbDetails.Controls.Add(Me.lblSheet)
        Me.ugbDetails.Controls.Add(Me.lblStatus)
        Me.ugbDetails.Controls.Add(Me.lblStatusRejected)
        Me.ugbDetails.Controls.Add(Me.lblStatusApproved)
        Me.ugbDetails.Controls.Add(Me.picLock)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Controls.Add(Me.lblDate)
        Me.ugbDetails.Controls.Add(Me.lblMonth)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblDateRange)
        Me.ugbDetails.Controls.Add(Me.btnAdd)
        Me.ugbDetails.Controls.Add(Me.btnEdit)
        Me.ugbDetails.Controls.Add(Me.btnDelete)
        Me.ugbDetails.Controls.Add(Me.lblHoliday)
        Me.ugbDetails.Controls.Add(Me.lblLeaveDisplay)
        Me.ugbDetails.Controls.Add(Me.lblTrialCount)
        Me.ugbDetails.Controls.Add(Me.btnSeeMore)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(736, 80)
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Location = New System.Drawing.Point(10, 20)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Text = "Time"
        '
        'lblSheet
        '
        Me.lblSheet.AutoSize = True
        Me.lblSheet.Location = New System.Drawing.Point(40, 20)
        Me.lblSheet.Name = "lblSheet"
        Me.lblSheet.Text = "Sheet"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(100, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(80, 20)
        Me.lblStatus.Text = "Submitted"
        Me.lblStatus.Visible = False
        '
        'lblStatusRejected
        '
        Me.lblStatusRejected.Location = New System.Drawing.Point(100, 16)
        Me.lblStatusRejected.Name = "lblStatusRejected"
        Me.lblStatusRejected.Size = New System.Drawing.Size(80, 20)
        Me.lblStatusRejected.Text = "Rejected"
        Me.lblStatusRejected.Visible = False
        '
        'lblStatusApproved
        '
        Me.lblStatusApproved.Location = New System.Drawing.Point(100, 16)
        Me.lblStatusApproved.Name = "lblStatusApproved"
        Me.lblStatusApproved.Size = New System.Drawing.Size(80, 20)
        Me.lblStatusApproved.Text = "Approved"
        Me.lblStatusApproved.Visible = False
        '
        'picLock
        '
        Me.picLock.Location = New System.Drawing.Point(185, 16)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(20, 20)
        Me.picLock.TabStop = False
        Me.picLock.Visible = False
        '
        'btnPrev
        '
        Me.btnPrev.BackgroundImage = My.Resources.green_left
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.Location = New System.Drawing.Point(300, 14)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 24)
        Me.btnPrev.Text = "<"
        Me.ttTimeSheet.SetToolTip(Me.btnPrev, "Previous")
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(335, 20)
        Me.lblDate.Name = "lblDate"
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Location = New System.Drawing.Point(360, 20)
        Me.lblMonth.Name = "lblMonth"
        '
        'btnNext
        '
        Me.btnNext.BackgroundImage = My.Resources.green_right
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.Location = New System.Drawing.Point(440, 14)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 24)
        Me.btnNext.Text = ">"
        Me.ttTimeSheet.SetToolTip(Me.btnNext, "Next")
        '
        'lblDateRange
        '
        Me.lblDateRange.AutoSize = True
        Me.lblDateRange.Location = New System.Drawing.Point(480, 20)
        Me.lblDateRange.Name = "lblDateRange"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(10, 48)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(60, 24)
        Me.btnAdd.Text = "Add"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(75, 48)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(60, 24)
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(140, 48)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 24)
        Me.btnDelete.Text = "Delete"
        '
        'lblHoliday
        '
        Me.lblHoliday.ContextMenuStrip = Me.cmsLeaveDelete
        Me.lblHoliday.Location = New System.Drawing.Point(210, 52)
        Me.lblHoliday.Name = "lblHoliday"
        Me.lblHoliday.Size = New System.Drawing.Size(180, 20)
        Me.lblHoliday.Text = "Holiday"
        Me.lblHoliday.Visible = False
        '
        'lblLeaveDisplay
        '
        Me.lblLeaveDisplay.Location = New System.Drawing.Point(395, 52)
        Me.lblLeaveDisplay.Name = "lblLeaveDisplay"
        Me.lblLeaveDisplay.Size = New System.Drawing.Size(120, 20)
        Me.lblLeaveDisplay.Visible = False
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.Location = New System.Drawing.Point(520, 20)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Visible = False
        '
        'btnSeeMore
        '
        Me.btnSeeMore.ContextMenuStrip = Me.cmsSeeMore
        Me.btnSeeMore.Location = New System.Drawing.Point(640, 48)
        Me.btnSeeMore.Name = "btnSeeMore"
        Me.btnSeeMore.Size = New System.Drawing.Size(80, 24)
        Me.btnSeeMore.Text = "See More"
        '
        'udvDay
        '
        Me.udvDay.AutoAppointmentDialog = False
        Me.udvDay.CalendarInfo = Me.UltraCalendarInfo1
        Me.udvDay.CalendarLook = Me.UltraCalendarLook1
        Me.udvDay.ContextMenuStrip = Me.cmsAdd
        Me.udvDay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.udvDay.Name = "udvDay"
        Me.udvDay.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.ThirtyMinutes
        '
        'uebMyTimesheet
        '
        Me.uebMyTimesheet.Controls.Add(Me.uebccGeneral)
        Me.uebMyTimesheet.Controls.Add(Me.uebccAttachment)
        Me.uebMyTimesheet.Controls.Add(Me.uebccLink)
        Me.uebMyTimesheet.Controls.Add(Me.uebccFTP)
        Me.uebMyTimesheet.Controls.Add(Me.uebccOTReason)
        Me.uebMyTimesheet.Controls.Add(Me.uebccExpense)
        Me.uebMyTimesheet.Controls.Add(Me.uebccSummary)
        UltraExplorerBarGroup1.Container = Me.uebccGeneral
        UltraExplorerBarGroup1.Text = "General"
        UltraExplorerBarGroup2.Container = Me.uebccAttachment
        UltraExplorerBarGroup2.Text = "Attachment"
        UltraExplorerBarGroup3.Container = Me.uebccLink
        UltraExplorerBarGroup3.Text = "Link"
        UltraExplorerBarGroup4.Container = Me.uebccFTP
        UltraExplorerBarGroup4.Text = "Attachment (S)"
        UltraExplorerBarGroup5.Container = Me.uebccOTReason
        UltraExplorerBarGroup5.Text = "OT Reason"
        UltraExplorerBarGroup6.Container = Me.uebccExpense
        UltraExplorerBarGroup6.Text = "Expense"
        UltraExplorerBarGroup7.Container = Me.uebccSummary
        UltraExplorerBarGroup7.Text = "Summary"
        Me.uebMyTimesheet.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5, UltraExplorerBarGroup6, UltraExplorerBarGroup7})
        Me.uebMyTimesheet.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        Me.uebMyTimesheet.Dock = System.Windows.Forms.DockStyle.Right
        Me.uebMyTimesheet.Name = "uebMyTimesheet"
        Me.uebMyTimesheet.ShowDefaultContextMenu = False
        Me.uebMyTimesheet.Size = New System.Drawing.Size(292, 721)
        Me.uebMyTimesheet.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        '
        'uebccGeneral
        '
        Me.uebccGeneral.Controls.Add(Me.btnPreMonth)
        Me.uebccGeneral.Controls.Add(Me.btnNxtMnth)
        Me.uebccGeneral.Controls.Add(Me.umvmMonth)
        Me.uebccGeneral.Controls.Add(Me.lblNotes)
        Me.uebccGeneral.Controls.Add(Me.btnNotes)
        Me.uebccGeneral.Controls.Add(Me.uteNotes)
        Me.uebccGeneral.Controls.Add(Me.lblTotal)
        Me.uebccGeneral.Controls.Add(Me.llOtHrs)
        Me.uebccGeneral.Controls.Add(Me.lblOvertimeReason)
        Me.uebccGeneral.Controls.Add(Me.lblAtt)
        Me.uebccGeneral.Controls.Add(Me.lblimgExpense)
        Me.uebccGeneral.Controls.Add(Me.lblLeave)
        Me.uebccGeneral.Name = "uebccGeneral"
        Me.uebccGeneral.Size = New System.Drawing.Size(280, 448)
        '
        'btnPreMonth
        '
        Me.btnPreMonth.BackgroundImage = My.Resources.green_left
        Me.btnPreMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPreMonth.Location = New System.Drawing.Point(7, 2)
        Me.btnPreMonth.Name = "btnPreMonth"
        Me.btnPreMonth.Size = New System.Drawing.Size(30, 20)
        Me.btnPreMonth.Text = "<"
        Me.ttTimeSheet.SetToolTip(Me.btnPreMonth, "Previous")
        '
        'btnNxtMnth
        '
        Me.btnNxtMnth.BackgroundImage = My.Resources.green_right
        Me.btnNxtMnth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNxtMnth.Location = New System.Drawing.Point(243, 2)
        Me.btnNxtMnth.Name = "btnNxtMnth"
        Me.btnNxtMnth.Size = New System.Drawing.Size(30, 20)
        Me.btnNxtMnth.Text = ">"
        Me.ttTimeSheet.SetToolTip(Me.btnNxtMnth, "Next")
        '
        'umvmMonth
        '
        Me.umvmMonth.CalendarInfo = Me.UltraCalendarInfo1
        Me.umvmMonth.CalendarLook = Me.UltraCalendarLook1
        Me.umvmMonth.Location = New System.Drawing.Point(0, 24)
        Me.umvmMonth.Name = "umvmMonth"
        Me.umvmMonth.Size = New System.Drawing.Size(280, 158)
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(15, 188)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Notes"
        '
        'btnNotes
        '
        Me.btnNotes.Location = New System.Drawing.Point(210, 184)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(50, 20)
        Me.btnNotes.Text = "Edit"
        Me.ttTimeSheet.SetToolTip(Me.btnNotes, "Notes")
        '
        'uteNotes
        '
        Me.uteNotes.Location = New System.Drawing.Point(18, 208)
        Me.uteNotes.Multiline = True
        Me.uteNotes.Name = "uteNotes"
        Me.uteNotes.ReadOnly = True
        Me.uteNotes.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.uteNotes.Size = New System.Drawing.Size(242, 80)
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(15, 294)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Text = "Total hrs   0"
        '
        'llOtHrs
        '
        Me.llOtHrs.AutoSize = True
        Me.llOtHrs.Location = New System.Drawing.Point(15, 312)
        Me.llOtHrs.Name = "llOtHrs"
        Me.llOtHrs.TabStop = True
        Me.llOtHrs.Text = "OT hrs      0"
        '
        'lblOvertimeReason
        '
        Me.lblOvertimeReason.AutoEllipsis = True
        Me.lblOvertimeReason.Location = New System.Drawing.Point(15, 330)
        Me.lblOvertimeReason.Name = "lblOvertimeReason"
        Me.lblOvertimeReason.Size = New System.Drawing.Size(240, 14)
        '
        'lblAtt
        '
        Me.lblAtt.Location = New System.Drawing.Point(15, 352)
        Me.lblAtt.Name = "lblAtt"
        Me.lblAtt.Size = New System.Drawing.Size(60, 20)
        Me.ttTimeSheet.SetToolTip(Me.lblAtt, "Attachment")
        '
        'lblimgExpense
        '
        Me.lblimgExpense.Location = New System.Drawing.Point(80, 352)
        Me.lblimgExpense.Name = "lblimgExpense"
        Me.lblimgExpense.Size = New System.Drawing.Size(60, 20)
        Me.ttTimeSheet.SetToolTip(Me.lblimgExpense, "Expense")
        '
        'lblLeave
        '
        Me.lblLeave.ContextMenuStrip = Me.cmsLeaveDelete
        Me.lblLeave.Location = New System.Drawing.Point(145, 352)
        Me.lblLeave.Name = "lblLeave"
        Me.lblLeave.Size = New System.Drawing.Size(115, 20)
        Me.ttTimeSheet.SetToolTip(Me.lblLeave, "Leave")
        '
        'uebccAttachment
        '
        Me.uebccAttachment.Controls.Add(Me.btnAddAtt)
        Me.uebccAttachment.Controls.Add(Me.btnViewAtt)
        Me.uebccAttachment.Controls.Add(Me.btnDelAtt)
        Me.uebccAttachment.Controls.Add(Me.grdAttachment)
        Me.uebccAttachment.Name = "uebccAttachment"
        Me.uebccAttachment.Size = New System.Drawing.Size(280, 448)
        '
        'btnAddAtt
        '
        Me.btnAddAtt.Location = New System.Drawing.Point(100, 3)
        Me.btnAddAtt.Name = "btnAddAtt"
        Me.btnAddAtt.Size = New System.Drawing.Size(50, 22)
        Me.btnAddAtt.Text = "Add"
        '
        'btnViewAtt
        '
        Me.btnViewAtt.Location = New System.Drawing.Point(155, 3)
        Me.btnViewAtt.Name = "btnViewAtt"
        Me.btnViewAtt.Size = New System.Drawing.Size(50, 22)
        Me.btnViewAtt.Text = "View"
        '
        'btnDelAtt
        '
        Me.btnDelAtt.Location = New System.Drawing.Point(210, 3)
        Me.btnDelAtt.Name = "btnDelAtt"
        Me.btnDelAtt.Size = New System.Drawing.Size(55, 22)
        Me.btnDelAtt.Text = "Delete"
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.Location = New System.Drawing.Point(8, 30)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(260, 160)
        '
        'uebccLink
        '
        Me.uebccLink.Controls.Add(Me.btnAddLink)
        Me.uebccLink.Controls.Add(Me.btnView)
        Me.uebccLink.Controls.Add(Me.btnDeleteLink)
        Me.uebccLink.Controls.Add(Me.grdLink)
        Me.uebccLink.Name = "uebccLink"
        Me.uebccLink.Size = New System.Drawing.Size(280, 448)
        '
        'btnAddLink
        '
        Me.btnAddLink.Location = New System.Drawing.Point(100, 3)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(50, 22)
        Me.btnAddLink.Text = "Add"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(155, 3)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(50, 22)
        Me.btnView.Text = "View"
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.Location = New System.Drawing.Point(210, 3)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(55, 22)
        Me.btnDeleteLink.Text = "Delete"
        '
        'grdLink
        '
        Me.grdLink.AllowUserToAddRows = False
        Me.grdLink.AllowUserToDeleteRows = False
        Me.grdLink.Location = New System.Drawing.Point(8, 30)
        Me.grdLink.MultiSelect = False
        Me.grdLink.Name = "grdLink"
        Me.grdLink.ReadOnly = True
        Me.grdLink.RowHeadersVisible = False
        Me.grdLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLink.Size = New System.Drawing.Size(260, 160)
        '
        'uebccFTP
        '
        Me.uebccFTP.Controls.Add(Me.btnAddFTP)
        Me.uebccFTP.Controls.Add(Me.btnViewFTP)
        Me.uebccFTP.Controls.Add(Me.btnDeleteFTP)
        Me.uebccFTP.Controls.Add(Me.grdFTP)
        Me.uebccFTP.Name = "uebccFTP"
        Me.uebccFTP.Size = New System.Drawing.Size(280, 448)
        '
        'btnAddFTP
        '
        Me.btnAddFTP.Location = New System.Drawing.Point(100, 3)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(50, 22)
        Me.btnAddFTP.Text = "Add"
        '
        'btnViewFTP
        '
        Me.btnViewFTP.Location = New System.Drawing.Point(155, 3)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Size = New System.Drawing.Size(50, 22)
        Me.btnViewFTP.Text = "View"
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.Location = New System.Drawing.Point(210, 3)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(55, 22)
        Me.btnDeleteFTP.Text = "Delete"
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.Location = New System.Drawing.Point(8, 30)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(260, 160)
        '
        'uebccOTReason
        '
        Me.uebccOTReason.Controls.Add(Me.btnEditOTRsn)
        Me.uebccOTReason.Controls.Add(Me.btnDeleteOTRsn)
        Me.uebccOTReason.Controls.Add(Me.grdOTReason)
        Me.uebccOTReason.Name = "uebccOTReason"
        Me.uebccOTReason.Size = New System.Drawing.Size(280, 448)
        '
        'btnEditOTRsn
        '
        Me.btnEditOTRsn.Location = New System.Drawing.Point(155, 3)
        Me.btnEditOTRsn.Name = "btnEditOTRsn"
        Me.btnEditOTRsn.Size = New System.Drawing.Size(50, 22)
        Me.btnEditOTRsn.Text = "Edit"
        '
        'btnDeleteOTRsn
        '
        Me.btnDeleteOTRsn.Location = New System.Drawing.Point(210, 3)
        Me.btnDeleteOTRsn.Name = "btnDeleteOTRsn"
        Me.btnDeleteOTRsn.Size = New System.Drawing.Size(55, 22)
        Me.btnDeleteOTRsn.Text = "Delete"
        '
        'grdOTReason
        '
        Me.grdOTReason.AllowUserToAddRows = False
        Me.grdOTReason.AllowUserToDeleteRows = False
        Me.grdOTReason.Location = New System.Drawing.Point(8, 30)
        Me.grdOTReason.MultiSelect = False
        Me.grdOTReason.Name = "grdOTReason"
        Me.grdOTReason.ReadOnly = True
        Me.grdOTReason.RowHeadersVisible = False
        Me.grdOTReason.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOTReason.Size = New System.Drawing.Size(260, 160)
        '
        'uebccExpense
        '
        Me.uebccExpense.Controls.Add(Me.lblExpStatus)
        Me.uebccExpense.Controls.Add(Me.grdExpense)
        Me.uebccExpense.Name = "uebccExpense"
        Me.uebccExpense.Size = New System.Drawing.Size(280, 448)
        '
        'lblExpStatus
        '
        Me.lblExpStatus.Location = New System.Drawing.Point(150, 7)
        Me.lblExpStatus.Name = "lblExpStatus"
        Me.lblExpStatus.Size = New System.Drawing.Size(115, 20)
        Me.lblExpStatus.Visible = False
        '
        'grdExpense
        '
        Me.grdExpense.AllowUserToAddRows = False
        Me.grdExpense.AllowUserToDeleteRows = False
        Me.grdExpense.Location = New System.Drawing.Point(8, 30)
        Me.grdExpense.MultiSelect = False
        Me.grdExpense.Name = "grdExpense"
        Me.grdExpense.ReadOnly = True
        Me.grdExpense.RowHeadersVisible = False
        Me.grdExpense.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExpense.Size = New System.Drawing.Size(260, 160)
        '
        'uebccSummary
        '
        Me.uebccSummary.Controls.Add(Me.lblProjectSummary)
        Me.uebccSummary.Controls.Add(Me.grdProjectSummary)
        Me.uebccSummary.Controls.Add(Me.lbltaskSummary)
        Me.uebccSummary.Controls.Add(Me.grdTaskSummary)
        Me.uebccSummary.Name = "uebccSummary"
        Me.uebccSummary.Size = New System.Drawing.Size(280, 448)
        '
        'lblProjectSummary
        '
        Me.lblProjectSummary.AutoSize = True
        Me.lblProjectSummary.Location = New System.Drawing.Point(8, 8)
        Me.lblProjectSummary.Name = "lblProjectSummary"
        Me.lblProjectSummary.Text = "Project Summary"
        '
        'grdProjectSummary
        '
        Me.grdProjectSummary.AllowUserToAddRows = False
        Me.grdProjectSummary.AllowUserToDeleteRows = False
        Me.grdProjectSummary.Location = New System.Drawing.Point(8, 28)
        Me.grdProjectSummary.Name = "grdProjectSummary"
        Me.grdProjectSummary.ReadOnly = True
        Me.grdProjectSummary.RowHeadersVisible = False
        Me.grdProjectSummary.Size = New System.Drawing.Size(260, 120)
        '
        'lbltaskSummary
        '
        Me.lbltaskSummary.AutoSize = True
        Me.lbltaskSummary.Location = New System.Drawing.Point(8, 156)
        Me.lbltaskSummary.Name = "lbltaskSummary"
        Me.lbltaskSummary.Text = "Task Summary"
        '
        'grdTaskSummary
        '
        Me.grdTaskSummary.AllowUserToAddRows = False
        Me.grdTaskSummary.AllowUserToDeleteRows = False
        Me.grdTaskSummary.Location = New System.Drawing.Point(8, 176)
        Me.grdTaskSummary.Name = "grdTaskSummary"
        Me.grdTaskSummary.ReadOnly = True
        Me.grdTaskSummary.RowHeadersVisible = False
        Me.grdTaskSummary.Size = New System.Drawing.Size(260, 120)
        '
        'frmTimeSheet
        '
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.udvDay)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uebMyTimesheet)
        Me.Controls.Add(Me.TlStrip)
        Me.Name = "frmTimeSheet"
        Me.ShowInTaskbar = False
        Me.Text = "Timesheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.cmsAdd.ResumeLayout(False)
        Me.cmsSeeMore.ResumeLayout(False)
        Me.cmsLeaveDelete.ResumeLayout(False)
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccGeneral.ResumeLayout(False)
        Me.uebccGeneral.PerformLayout()
        CType(Me.umvmMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccAttachment.ResumeLayout(False)
        Me.uebccLink.ResumeLayout(False)
        Me.uebccFTP.ResumeLayout(False)
        Me.uebccOTReason.ResumeLayout(False)
        Me.uebccExpense.ResumeLayout(False)
        Me.uebccSummary.ResumeLayout(False)
        Me.uebccSummary.PerformLayout()
        CType(Me.uebMyTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebMyTimesheet.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents umvmMonth As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents cmsAdd As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTmsDateTotal As System.Windows.Forms.Label
    Friend WithEvents uteNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents grdProjectSummary1 As System.Windows.Forms.DataGridView
    Friend WithEvents grdTaskSummary As System.Windows.Forms.DataGridView
    Friend WithEvents ttTimeSheet As System.Windows.Forms.ToolTip
    Friend WithEvents btnSeeMore As System.Windows.Forms.Button
    Friend WithEvents cmsSeeMore As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiTimesheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExpnese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSubmit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiApprove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiChekcStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents tsmiExpenseDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents llOtHrs As System.Windows.Forms.LinkLabel
    Friend WithEvents grdOTReason As System.Windows.Forms.DataGridView
    Friend WithEvents grdExpense As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteOTRsn As System.Windows.Forms.Button
    Friend WithEvents btnEditOTRsn As System.Windows.Forms.Button
    Friend WithEvents lblimgExpense As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblLeave As System.Windows.Forms.Label
    Friend WithEvents lblAtt As System.Windows.Forms.Label
    Friend WithEvents tsmiRequest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeaveApprove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents epTimesheet As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblExpStatus As System.Windows.Forms.Label
    Friend WithEvents btnAddAtt As System.Windows.Forms.Button
    Friend WithEvents btnDelAtt As System.Windows.Forms.Button
    Friend WithEvents btnViewAtt As System.Windows.Forms.Button
    Friend WithEvents grdAttachment As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddLink As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLink As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents grdLink As System.Windows.Forms.DataGridView
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents uebMyTimesheet As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
