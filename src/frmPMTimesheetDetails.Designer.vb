Partial Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPMTimesheetDetails))
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane4 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("85c4806f-ef74-4989-ba07-c396b4548adc"))
        Dim DockableControlPane4 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("1c051a8c-606b-4cda-9008-e5f8bb663e2e"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("85c4806f-ef74-4989-ba07-c396b4548adc"), -1)
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uebccGeneral = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnPreMonth = New System.Windows.Forms.Button
        Me.btnNxtMnth = New System.Windows.Forms.Button
        Me.lblOvertimeReason = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblimgExpense = New System.Windows.Forms.Label
        Me.lblAtt = New System.Windows.Forms.Label
        Me.umvmMonth = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lblLeave = New System.Windows.Forms.Label
        Me.llOtHrs = New System.Windows.Forms.LinkLabel
        Me.uteNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnNotes = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.uebccAttachment = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnAddAtt = New System.Windows.Forms.Button
        Me.grdAttachment = New System.Windows.Forms.DataGridView
        Me.btnViewAtt = New System.Windows.Forms.Button
        Me.btnDelAtt = New System.Windows.Forms.Button
        Me.uebccLink = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnAddLink = New System.Windows.Forms.Button
        Me.grdLink = New System.Windows.Forms.DataGridView
        Me.btnDeleteLink = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.uebccFTP = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnAddFTP = New System.Windows.Forms.Button
        Me.grdFTP = New System.Windows.Forms.DataGridView
        Me.btnViewFTP = New System.Windows.Forms.Button
        Me.btnDeleteFTP = New System.Windows.Forms.Button
        Me.uebccOTReason = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.btnDeleteOTRsn = New System.Windows.Forms.Button
        Me.grdOTReason = New System.Windows.Forms.DataGridView
        Me.btnEditOTRsn = New System.Windows.Forms.Button
        Me.uebccExpense = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.grdExpense = New System.Windows.Forms.DataGridView
        Me.lblExpStatus = New System.Windows.Forms.Label
        Me.uebccSummary = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lbltskSummary = New System.Windows.Forms.Label
        Me.lblProSummary = New System.Windows.Forms.Label
        Me.grdProjectSummary = New System.Windows.Forms.DataGridView
        Me.grdTaskSummary = New System.Windows.Forms.DataGridView
        Me.tvPMTimesheet = New System.Windows.Forms.TreeView
        Me.uebMyTimesheet = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.tsPMTimesheet = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.udvDay = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.cmsViewDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiViewDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.udmPMTimesheet = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMTimesheetDetailsAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.lblHoliday = New System.Windows.Forms.Label
        Me.chkShowProject = New System.Windows.Forms.CheckBox
        Me.lblLeaveDisplay = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblSubHeading = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.lblStatusRejected = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblStatusApproved = New System.Windows.Forms.Label
        Me.picLock = New System.Windows.Forms.PictureBox
        Me.ttPMTimesheet = New System.Windows.Forms.ToolTip(Me.components)
        Me.uebccGeneral.SuspendLayout()
        CType(Me.umvmMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uteNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccAttachment.SuspendLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccLink.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccFTP.SuspendLayout()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccOTReason.SuspendLayout()
        CType(Me.grdOTReason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccExpense.SuspendLayout()
        CType(Me.grdExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebccSummary.SuspendLayout()
        CType(Me.grdProjectSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTaskSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uebMyTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uebMyTimesheet.SuspendLayout()
        Me.tsPMTimesheet.SuspendLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsViewDetail.SuspendLayout()
        CType(Me.udmPMTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea2.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uebccGeneral
        '
        Me.uebccGeneral.Controls.Add(Me.btnPreMonth)
        Me.uebccGeneral.Controls.Add(Me.btnNxtMnth)
        Me.uebccGeneral.Controls.Add(Me.lblOvertimeReason)
        Me.uebccGeneral.Controls.Add(Me.lblNotes)
        Me.uebccGeneral.Controls.Add(Me.lblimgExpense)
        Me.uebccGeneral.Controls.Add(Me.lblAtt)
        Me.uebccGeneral.Controls.Add(Me.umvmMonth)
        Me.uebccGeneral.Controls.Add(Me.lblLeave)
        Me.uebccGeneral.Controls.Add(Me.llOtHrs)
        Me.uebccGeneral.Controls.Add(Me.uteNotes)
        Me.uebccGeneral.Controls.Add(Me.btnNotes)
        Me.uebccGeneral.Controls.Add(Me.lblTotal)
        Me.uebccGeneral.Location = New System.Drawing.Point(6, 33)
        Me.uebccGeneral.Name = "uebccGeneral"
        Me.uebccGeneral.Size = New System.Drawing.Size(268, 448)
        Me.uebccGeneral.TabIndex = 0
        '
        'btnPreMonth
        '
        Me.btnPreMonth.BackgroundImage = My.Resources.Resources.green_left
        Me.btnPreMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPreMonth.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPreMonth.FlatAppearance.BorderSize = 0
        Me.btnPreMonth.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPreMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreMonth.Location = New System.Drawing.Point(5, 0)
        Me.btnPreMonth.Name = "btnPreMonth"
        Me.btnPreMonth.Size = New System.Drawing.Size(30, 19)
        Me.btnPreMonth.TabIndex = 661
        Me.ttPMTimesheet.SetToolTip(Me.btnPreMonth, "Previous")
        Me.btnPreMonth.UseVisualStyleBackColor = True
        '
        'btnNxtMnth
        '
        Me.btnNxtMnth.BackgroundImage = My.Resources.Resources.green_right
        Me.btnNxtMnth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNxtMnth.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNxtMnth.FlatAppearance.BorderSize = 0
        Me.btnNxtMnth.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNxtMnth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnNxtMnth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnNxtMnth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtMnth.Location = New System.Drawing.Point(242, 0)
        Me.btnNxtMnth.Name = "btnNxtMnth"
        Me.btnNxtMnth.Size = New System.Drawing.Size(30, 19)
        Me.btnNxtMnth.TabIndex = 660
        Me.ttPMTimesheet.SetToolTip(Me.btnNxtMnth, "Next")
        Me.btnNxtMnth.UseVisualStyleBackColor = True
        '
        'lblOvertimeReason
        '
        Me.lblOvertimeReason.AutoEllipsis = True
        Me.lblOvertimeReason.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOvertimeReason.ForeColor = System.Drawing.Color.Black
        Me.lblOvertimeReason.Location = New System.Drawing.Point(20, 316)
        Me.lblOvertimeReason.Name = "lblOvertimeReason"
        Me.lblOvertimeReason.Size = New System.Drawing.Size(240, 14)
        Me.lblOvertimeReason.TabIndex = 631
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.ForeColor = System.Drawing.Color.DimGray
        Me.lblNotes.Location = New System.Drawing.Point(16, 159)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(39, 13)
        Me.lblNotes.TabIndex = 623
        Me.lblNotes.Text = "Notes"
        '
        'lblimgExpense
        '
        Me.lblimgExpense.BackColor = System.Drawing.Color.Transparent
        Me.lblimgExpense.Image = My.Resources.Resources.expense
        Me.lblimgExpense.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblimgExpense.Location = New System.Drawing.Point(63, 416)
        Me.lblimgExpense.Name = "lblimgExpense"
        Me.lblimgExpense.Size = New System.Drawing.Size(42, 48)
        Me.lblimgExpense.TabIndex = 623
        Me.lblimgExpense.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttPMTimesheet.SetToolTip(Me.lblimgExpense, "Expense")
        '
        'lblAtt
        '
        Me.lblAtt.BackColor = System.Drawing.Color.Transparent
        Me.lblAtt.Image = My.Resources.Resources.attach_file
        Me.lblAtt.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAtt.Location = New System.Drawing.Point(15, 416)
        Me.lblAtt.Name = "lblAtt"
        Me.lblAtt.Size = New System.Drawing.Size(42, 48)
        Me.lblAtt.TabIndex = 626
        Me.lblAtt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttPMTimesheet.SetToolTip(Me.lblAtt, "Attachment")
        '
        'umvmMonth
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientAlignment = CType(4, Infragistics.Win.GradientAlignment)
        Appearance19.BorderColor = System.Drawing.Color.Transparent
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.umvmMonth.Appearance = Appearance19
        Me.umvmMonth.BackColor = System.Drawing.Color.White
        Me.umvmMonth.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.umvmMonth.BorderStyleDay = Infragistics.Win.UIElementBorderStyle.None
        Me.umvmMonth.CalendarLook = Me.UltraCalendarLook1
        Me.umvmMonth.DayDisplayStyle = CType(2, Infragistics.Win.UltraWinSchedule.DayDisplayStyle)
        Me.umvmMonth.DayOfWeekCaptionStyle = CType(2, Infragistics.Win.UltraWinSchedule.DayOfWeekCaptionStyle)
        Me.umvmMonth.Location = New System.Drawing.Point(-18, 0)
        Me.umvmMonth.MonthHeaderPadding = New System.Drawing.Size(1, 1)
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.umvmMonth.MonthPopupAppearance = Appearance20
        Me.umvmMonth.Name = "umvmMonth"
        Me.umvmMonth.PlaceHoldersVisible = True
        Me.umvmMonth.Size = New System.Drawing.Size(288, 158)
        Me.umvmMonth.TabIndex = 14
        Me.umvmMonth.TabStop = False
        Me.umvmMonth.TrailingDaysVisible = False
        Me.umvmMonth.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraCalendarLook1
        '
        Appearance3.BackColor = System.Drawing.Color.LightGray
        Appearance3.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance3.FontData.BoldAsString = "False"
        Me.UltraCalendarLook1.AppointmentAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.UltraCalendarLook1.DayHeaderAppearance = Appearance4
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Verdana"
        Appearance2.FontData.SizeInPoints = 10.0!
        Me.UltraCalendarLook1.MonthHeaderAppearance = Appearance2
        Appearance5.BackColor = System.Drawing.Color.LightGray
        Appearance5.BackColor2 = System.Drawing.Color.White
        ScrollBarLook2.Appearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.Gainsboro
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientStyle = CType(17, Infragistics.Win.GradientStyle)
        ScrollBarLook2.TrackAppearance = Appearance6
        ScrollBarLook2.ViewStyle = CType(4, Infragistics.Win.UltraWinScrollBar.ScrollBarViewStyle)
        Me.UltraCalendarLook1.ScrollBarLook = ScrollBarLook2
        Appearance11.BackColor = System.Drawing.Color.LightGray
        Me.UltraCalendarLook1.SelectedDayAppearance = Appearance11
        Me.UltraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2007
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.SizeInPoints = 10.0!
        Me.UltraCalendarLook1.WeekAppearance = Appearance12
        '
        'lblLeave
        '
        Me.lblLeave.BackColor = System.Drawing.Color.Transparent
        Me.lblLeave.Image = My.Resources.Resources.leave
        Me.lblLeave.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLeave.Location = New System.Drawing.Point(113, 414)
        Me.lblLeave.Name = "lblLeave"
        Me.lblLeave.Size = New System.Drawing.Size(60, 50)
        Me.lblLeave.TabIndex = 625
        Me.lblLeave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttPMTimesheet.SetToolTip(Me.lblLeave, "Leave")
        '
        'llOtHrs
        '
        Me.llOtHrs.AutoSize = True
        Me.llOtHrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llOtHrs.ForeColor = System.Drawing.Color.Maroon
        Me.llOtHrs.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llOtHrs.LinkColor = System.Drawing.Color.Black
        Me.llOtHrs.Location = New System.Drawing.Point(20, 298)
        Me.llOtHrs.Name = "llOtHrs"
        Me.llOtHrs.Size = New System.Drawing.Size(63, 13)
        Me.llOtHrs.TabIndex = 622
        Me.llOtHrs.TabStop = True
        Me.llOtHrs.Text = "OT hrs      0"
        '
        'uteNotes
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BorderColor = System.Drawing.Color.DarkGray
        Me.uteNotes.Appearance = Appearance13
        Me.uteNotes.BackColor = System.Drawing.Color.White
        Me.uteNotes.DisplayStyle = CType(6, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.uteNotes.Location = New System.Drawing.Point(18, 178)
        Me.uteNotes.Multiline = True
        Me.uteNotes.Name = "uteNotes"
        Me.uteNotes.ReadOnly = True
        Me.uteNotes.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.uteNotes.Size = New System.Drawing.Size(242, 102)
        Me.uteNotes.TabIndex = 604
        Me.uteNotes.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.uteNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnNotes
        '
        Me.btnNotes.BackgroundImage = My.Resources.Resources.edit
        Me.btnNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNotes.FlatAppearance.BorderSize = 0
        Me.btnNotes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNotes.Location = New System.Drawing.Point(243, 159)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(17, 13)
        Me.btnNotes.TabIndex = 622
        Me.ttPMTimesheet.SetToolTip(Me.btnNotes, "Edit Notes")
        Me.btnNotes.UseVisualStyleBackColor = True
        Me.btnNotes.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(20, 283)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(64, 13)
        Me.lblTotal.TabIndex = 67
        Me.lblTotal.Text = "Total hrs   0"
        '
        'uebccAttachment
        '
        Me.uebccAttachment.Controls.Add(Me.btnAddAtt)
        Me.uebccAttachment.Controls.Add(Me.grdAttachment)
        Me.uebccAttachment.Controls.Add(Me.btnViewAtt)
        Me.uebccAttachment.Controls.Add(Me.btnDelAtt)
        Me.uebccAttachment.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccAttachment.Name = "uebccAttachment"
        Me.uebccAttachment.Size = New System.Drawing.Size(268, 448)
        Me.uebccAttachment.TabIndex = 1
        Me.uebccAttachment.Visible = False
        '
        'btnAddAtt
        '
        Me.btnAddAtt.BackgroundImage = My.Resources.Resources.add
        Me.btnAddAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddAtt.FlatAppearance.BorderSize = 0
        Me.btnAddAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnAddAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAtt.Location = New System.Drawing.Point(217, 3)
        Me.btnAddAtt.Name = "btnAddAtt"
        Me.btnAddAtt.Size = New System.Drawing.Size(20, 20)
        Me.btnAddAtt.TabIndex = 625
        Me.btnAddAtt.UseVisualStyleBackColor = True
        Me.btnAddAtt.Visible = False
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.AllowUserToResizeRows = False
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle60
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.Gray
        Me.grdAttachment.Location = New System.Drawing.Point(16, 29)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle62.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle62
        Me.grdAttachment.RowTemplate.Height = 18
        Me.grdAttachment.RowTemplate.ReadOnly = True
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(244, 128)
        Me.grdAttachment.StandardTab = True
        Me.grdAttachment.TabIndex = 624
        '
        'btnViewAtt
        '
        Me.btnViewAtt.BackgroundImage = CType(resources.GetObject("btnViewAtt.BackgroundImage"), System.Drawing.Image)
        Me.btnViewAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewAtt.FlatAppearance.BorderSize = 0
        Me.btnViewAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnViewAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewAtt.Location = New System.Drawing.Point(186, 3)
        Me.btnViewAtt.Name = "btnViewAtt"
        Me.btnViewAtt.Size = New System.Drawing.Size(25, 20)
        Me.btnViewAtt.TabIndex = 623
        Me.ttPMTimesheet.SetToolTip(Me.btnViewAtt, "View Attachment")
        Me.btnViewAtt.UseVisualStyleBackColor = True
        Me.btnViewAtt.Visible = False
        '
        'btnDelAtt
        '
        Me.btnDelAtt.BackgroundImage = My.Resources.Resources.trash_bin
        Me.btnDelAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelAtt.FlatAppearance.BorderSize = 0
        Me.btnDelAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnDelAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAtt.Location = New System.Drawing.Point(243, 3)
        Me.btnDelAtt.Name = "btnDelAtt"
        Me.btnDelAtt.Size = New System.Drawing.Size(17, 20)
        Me.btnDelAtt.TabIndex = 627
        Me.btnDelAtt.UseVisualStyleBackColor = True
        Me.btnDelAtt.Visible = False
        '
        'uebccLink
        '
        Me.uebccLink.Controls.Add(Me.btnAddLink)
        Me.uebccLink.Controls.Add(Me.grdLink)
        Me.uebccLink.Controls.Add(Me.btnDeleteLink)
        Me.uebccLink.Controls.Add(Me.btnView)
        Me.uebccLink.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccLink.Name = "uebccLink"
        Me.uebccLink.Size = New System.Drawing.Size(268, 448)
        Me.uebccLink.TabIndex = 6
        Me.uebccLink.Visible = False
        '
        'btnAddLink
        '
        Me.btnAddLink.BackgroundImage = My.Resources.Resources.add
        Me.btnAddLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddLink.FlatAppearance.BorderSize = 0
        Me.btnAddLink.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnAddLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLink.Location = New System.Drawing.Point(222, 12)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(20, 20)
        Me.btnAddLink.TabIndex = 615
        Me.btnAddLink.UseVisualStyleBackColor = True
        Me.btnAddLink.Visible = False
        '
        'grdLink
        '
        Me.grdLink.AllowUserToAddRows = False
        Me.grdLink.AllowUserToDeleteRows = False
        Me.grdLink.AllowUserToResizeRows = False
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle63
        Me.grdLink.BackgroundColor = System.Drawing.Color.White
        Me.grdLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.grdLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLink.EnableHeadersVisualStyles = False
        Me.grdLink.GridColor = System.Drawing.Color.Gray
        Me.grdLink.Location = New System.Drawing.Point(7, 38)
        Me.grdLink.MultiSelect = False
        Me.grdLink.Name = "grdLink"
        Me.grdLink.ReadOnly = True
        Me.grdLink.RowHeadersVisible = False
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle65.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.RowsDefaultCellStyle = DataGridViewCellStyle65
        Me.grdLink.RowTemplate.Height = 18
        Me.grdLink.RowTemplate.ReadOnly = True
        Me.grdLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLink.Size = New System.Drawing.Size(258, 128)
        Me.grdLink.StandardTab = True
        Me.grdLink.TabIndex = 614
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.BackgroundImage = My.Resources.Resources.trash_bin
        Me.btnDeleteLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteLink.FlatAppearance.BorderSize = 0
        Me.btnDeleteLink.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnDeleteLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteLink.Location = New System.Drawing.Point(248, 12)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(17, 20)
        Me.btnDeleteLink.TabIndex = 617
        Me.btnDeleteLink.UseVisualStyleBackColor = True
        Me.btnDeleteLink.Visible = False
        '
        'btnView
        '
        Me.btnView.BackgroundImage = CType(resources.GetObject("btnView.BackgroundImage"), System.Drawing.Image)
        Me.btnView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnView.FlatAppearance.BorderSize = 0
        Me.btnView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Location = New System.Drawing.Point(191, 12)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(25, 20)
        Me.btnView.TabIndex = 613
        Me.ttPMTimesheet.SetToolTip(Me.btnView, "View Link")
        Me.btnView.UseVisualStyleBackColor = True
        Me.btnView.Visible = False
        '
        'uebccFTP
        '
        Me.uebccFTP.Controls.Add(Me.btnAddFTP)
        Me.uebccFTP.Controls.Add(Me.grdFTP)
        Me.uebccFTP.Controls.Add(Me.btnViewFTP)
        Me.uebccFTP.Controls.Add(Me.btnDeleteFTP)
        Me.uebccFTP.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccFTP.Name = "uebccFTP"
        Me.uebccFTP.Size = New System.Drawing.Size(268, 448)
        Me.uebccFTP.TabIndex = 5
        Me.uebccFTP.Visible = False
        '
        'btnAddFTP
        '
        Me.btnAddFTP.BackgroundImage = My.Resources.Resources.add
        Me.btnAddFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddFTP.FlatAppearance.BorderSize = 0
        Me.btnAddFTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnAddFTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddFTP.Location = New System.Drawing.Point(204, 13)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(20, 20)
        Me.btnAddFTP.TabIndex = 630
        Me.btnAddFTP.UseVisualStyleBackColor = True
        Me.btnAddFTP.Visible = False
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToResizeRows = False
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle66.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle66
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle67.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle67.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle67.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle67.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle67.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle67.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle67
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(3, 39)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle68.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle68.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle68
        Me.grdFTP.RowTemplate.Height = 18
        Me.grdFTP.RowTemplate.ReadOnly = True
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(244, 128)
        Me.grdFTP.StandardTab = True
        Me.grdFTP.TabIndex = 629
        '
        'btnViewFTP
        '
        Me.btnViewFTP.BackgroundImage = CType(resources.GetObject("btnViewFTP.BackgroundImage"), System.Drawing.Image)
        Me.btnViewFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewFTP.FlatAppearance.BorderSize = 0
        Me.btnViewFTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnViewFTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewFTP.Location = New System.Drawing.Point(173, 13)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Size = New System.Drawing.Size(25, 20)
        Me.btnViewFTP.TabIndex = 628
        Me.ttPMTimesheet.SetToolTip(Me.btnViewFTP, "View FTP")
        Me.btnViewFTP.UseVisualStyleBackColor = True
        Me.btnViewFTP.Visible = False
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.BackgroundImage = My.Resources.Resources.trash_bin
        Me.btnDeleteFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteFTP.FlatAppearance.BorderSize = 0
        Me.btnDeleteFTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnDeleteFTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteFTP.Location = New System.Drawing.Point(230, 13)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(17, 20)
        Me.btnDeleteFTP.TabIndex = 632
        Me.btnDeleteFTP.UseVisualStyleBackColor = True
        Me.btnDeleteFTP.Visible = False
        '
        'uebccOTReason
        '
        Me.uebccOTReason.Controls.Add(Me.btnDeleteOTRsn)
        Me.uebccOTReason.Controls.Add(Me.grdOTReason)
        Me.uebccOTReason.Controls.Add(Me.btnEditOTRsn)
        Me.uebccOTReason.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccOTReason.Name = "uebccOTReason"
        Me.uebccOTReason.Size = New System.Drawing.Size(268, 448)
        Me.uebccOTReason.TabIndex = 4
        Me.uebccOTReason.Visible = False
        '
        'btnDeleteOTRsn
        '
        Me.btnDeleteOTRsn.BackgroundImage = My.Resources.Resources.trash_bin
        Me.btnDeleteOTRsn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteOTRsn.FlatAppearance.BorderSize = 0
        Me.btnDeleteOTRsn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnDeleteOTRsn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteOTRsn.Location = New System.Drawing.Point(244, 6)
        Me.btnDeleteOTRsn.Name = "btnDeleteOTRsn"
        Me.btnDeleteOTRsn.Size = New System.Drawing.Size(17, 20)
        Me.btnDeleteOTRsn.TabIndex = 623
        Me.btnDeleteOTRsn.UseVisualStyleBackColor = True
        Me.btnDeleteOTRsn.Visible = False
        '
        'grdOTReason
        '
        Me.grdOTReason.AllowUserToAddRows = False
        Me.grdOTReason.AllowUserToDeleteRows = False
        Me.grdOTReason.AllowUserToResizeRows = False
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOTReason.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        Me.grdOTReason.BackgroundColor = System.Drawing.Color.White
        Me.grdOTReason.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdOTReason.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdOTReason.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOTReason.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.grdOTReason.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOTReason.EnableHeadersVisualStyles = False
        Me.grdOTReason.GridColor = System.Drawing.Color.Gray
        Me.grdOTReason.Location = New System.Drawing.Point(7, 32)
        Me.grdOTReason.MultiSelect = False
        Me.grdOTReason.Name = "grdOTReason"
        Me.grdOTReason.ReadOnly = True
        Me.grdOTReason.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdOTReason.RowHeadersVisible = False
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOTReason.RowsDefaultCellStyle = DataGridViewCellStyle49
        Me.grdOTReason.RowTemplate.Height = 18
        Me.grdOTReason.RowTemplate.ReadOnly = True
        Me.grdOTReason.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOTReason.Size = New System.Drawing.Size(254, 128)
        Me.grdOTReason.StandardTab = True
        Me.grdOTReason.TabIndex = 606
        '
        'btnEditOTRsn
        '
        Me.btnEditOTRsn.BackgroundImage = My.Resources.Resources.edit
        Me.btnEditOTRsn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEditOTRsn.FlatAppearance.BorderSize = 0
        Me.btnEditOTRsn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnEditOTRsn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditOTRsn.Location = New System.Drawing.Point(218, 5)
        Me.btnEditOTRsn.Name = "btnEditOTRsn"
        Me.btnEditOTRsn.Size = New System.Drawing.Size(20, 20)
        Me.btnEditOTRsn.TabIndex = 622
        Me.btnEditOTRsn.UseVisualStyleBackColor = True
        Me.btnEditOTRsn.Visible = False
        '
        'uebccExpense
        '
        Me.uebccExpense.Controls.Add(Me.grdExpense)
        Me.uebccExpense.Controls.Add(Me.lblExpStatus)
        Me.uebccExpense.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccExpense.Name = "uebccExpense"
        Me.uebccExpense.Size = New System.Drawing.Size(268, 448)
        Me.uebccExpense.TabIndex = 3
        Me.uebccExpense.Visible = False
        '
        'grdExpense
        '
        Me.grdExpense.AllowUserToAddRows = False
        Me.grdExpense.AllowUserToDeleteRows = False
        Me.grdExpense.AllowUserToResizeRows = False
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpense.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle50
        Me.grdExpense.BackgroundColor = System.Drawing.Color.White
        Me.grdExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdExpense.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdExpense.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExpense.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.grdExpense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExpense.EnableHeadersVisualStyles = False
        Me.grdExpense.GridColor = System.Drawing.Color.Gray
        Me.grdExpense.Location = New System.Drawing.Point(14, 30)
        Me.grdExpense.MultiSelect = False
        Me.grdExpense.Name = "grdExpense"
        Me.grdExpense.ReadOnly = True
        Me.grdExpense.RowHeadersVisible = False
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpense.RowsDefaultCellStyle = DataGridViewCellStyle52
        Me.grdExpense.RowTemplate.Height = 18
        Me.grdExpense.RowTemplate.ReadOnly = True
        Me.grdExpense.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExpense.Size = New System.Drawing.Size(250, 128)
        Me.grdExpense.StandardTab = True
        Me.grdExpense.TabIndex = 606
        '
        'lblExpStatus
        '
        Me.lblExpStatus.ForeColor = System.Drawing.Color.Maroon
        Me.lblExpStatus.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblExpStatus.Location = New System.Drawing.Point(176, 7)
        Me.lblExpStatus.Name = "lblExpStatus"
        Me.lblExpStatus.Size = New System.Drawing.Size(85, 20)
        Me.lblExpStatus.TabIndex = 627
        Me.lblExpStatus.Visible = False
        '
        'uebccSummary
        '
        Me.uebccSummary.Controls.Add(Me.lbltskSummary)
        Me.uebccSummary.Controls.Add(Me.lblProSummary)
        Me.uebccSummary.Controls.Add(Me.grdProjectSummary)
        Me.uebccSummary.Controls.Add(Me.grdTaskSummary)
        Me.uebccSummary.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccSummary.Name = "uebccSummary"
        Me.uebccSummary.Size = New System.Drawing.Size(268, 448)
        Me.uebccSummary.TabIndex = 2
        Me.uebccSummary.Visible = False
        '
        'lbltskSummary
        '
        Me.lbltskSummary.BackColor = System.Drawing.Color.Transparent
        Me.lbltskSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltskSummary.ForeColor = System.Drawing.Color.DimGray
        Me.lbltskSummary.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbltskSummary.Location = New System.Drawing.Point(13, 170)
        Me.lbltskSummary.Name = "lbltskSummary"
        Me.lbltskSummary.Size = New System.Drawing.Size(109, 20)
        Me.lbltskSummary.TabIndex = 639
        Me.lbltskSummary.Text = "Task Summary"
        '
        'lblProSummary
        '
        Me.lblProSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblProSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProSummary.ForeColor = System.Drawing.Color.DimGray
        Me.lblProSummary.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProSummary.Location = New System.Drawing.Point(11, 30)
        Me.lblProSummary.Name = "lblProSummary"
        Me.lblProSummary.Size = New System.Drawing.Size(109, 20)
        Me.lblProSummary.TabIndex = 638
        Me.lblProSummary.Text = "Project Summary"
        '
        'grdProjectSummary
        '
        Me.grdProjectSummary.AllowUserToAddRows = False
        Me.grdProjectSummary.AllowUserToDeleteRows = False
        Me.grdProjectSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProjectSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle53
        Me.grdProjectSummary.BackgroundColor = System.Drawing.Color.White
        Me.grdProjectSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProjectSummary.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProjectSummary.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProjectSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.grdProjectSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProjectSummary.EnableHeadersVisualStyles = False
        Me.grdProjectSummary.GridColor = System.Drawing.Color.Gray
        Me.grdProjectSummary.Location = New System.Drawing.Point(12, 52)
        Me.grdProjectSummary.Name = "grdProjectSummary"
        Me.grdProjectSummary.RowHeadersVisible = False
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProjectSummary.RowsDefaultCellStyle = DataGridViewCellStyle55
        Me.grdProjectSummary.RowTemplate.Height = 18
        Me.grdProjectSummary.RowTemplate.ReadOnly = True
        Me.grdProjectSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProjectSummary.Size = New System.Drawing.Size(244, 106)
        Me.grdProjectSummary.StandardTab = True
        Me.grdProjectSummary.TabIndex = 63
        '
        'grdTaskSummary
        '
        Me.grdTaskSummary.AllowUserToAddRows = False
        Me.grdTaskSummary.AllowUserToDeleteRows = False
        Me.grdTaskSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTaskSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle56
        Me.grdTaskSummary.BackgroundColor = System.Drawing.Color.White
        Me.grdTaskSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTaskSummary.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTaskSummary.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaskSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.grdTaskSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTaskSummary.EnableHeadersVisualStyles = False
        Me.grdTaskSummary.GridColor = System.Drawing.Color.Gray
        Me.grdTaskSummary.Location = New System.Drawing.Point(12, 193)
        Me.grdTaskSummary.Name = "grdTaskSummary"
        Me.grdTaskSummary.RowHeadersVisible = False
        DataGridViewCellStyle58.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle58.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTaskSummary.RowsDefaultCellStyle = DataGridViewCellStyle58
        Me.grdTaskSummary.RowTemplate.Height = 18
        Me.grdTaskSummary.RowTemplate.ReadOnly = True
        Me.grdTaskSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTaskSummary.Size = New System.Drawing.Size(244, 106)
        Me.grdTaskSummary.TabIndex = 64
        '
        'tvPMTimesheet
        '
        Me.tvPMTimesheet.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvPMTimesheet.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPMTimesheet.ForeColor = System.Drawing.Color.Black
        Me.tvPMTimesheet.HideSelection = False
        Me.tvPMTimesheet.Location = New System.Drawing.Point(0, 19)
        Me.tvPMTimesheet.Name = "tvPMTimesheet"
        Me.tvPMTimesheet.Size = New System.Drawing.Size(201, 691)
        Me.tvPMTimesheet.TabIndex = 16
        '
        'uebMyTimesheet
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.uebMyTimesheet.Appearance = Appearance1
        Me.uebMyTimesheet.Controls.Add(Me.uebccGeneral)
        Me.uebMyTimesheet.Controls.Add(Me.uebccAttachment)
        Me.uebMyTimesheet.Controls.Add(Me.uebccSummary)
        Me.uebMyTimesheet.Controls.Add(Me.uebccExpense)
        Me.uebMyTimesheet.Controls.Add(Me.uebccOTReason)
        Me.uebMyTimesheet.Controls.Add(Me.uebccFTP)
        Me.uebMyTimesheet.Controls.Add(Me.uebccLink)
        UltraExplorerBarGroup1.Container = Me.uebccGeneral
        UltraExplorerBarGroup1.Text = "General"
        UltraExplorerBarGroup2.Container = Me.uebccAttachment
        UltraExplorerBarGroup2.Text = "Attachment"
        UltraExplorerBarGroup3.Container = Me.uebccLink
        UltraExplorerBarGroup3.Expanded = False
        UltraExplorerBarGroup3.Text = "Link"
        UltraExplorerBarGroup4.Container = Me.uebccFTP
        UltraExplorerBarGroup4.Text = "Attachment (S)"
        UltraExplorerBarGroup5.Container = Me.uebccOTReason
        UltraExplorerBarGroup5.Text = "OT Reason"
        UltraExplorerBarGroup5.Visible = False
        UltraExplorerBarGroup6.Container = Me.uebccExpense
        UltraExplorerBarGroup6.Text = "Expense"
        UltraExplorerBarGroup7.Container = Me.uebccSummary
        UltraExplorerBarGroup7.Expanded = False
        UltraExplorerBarGroup7.Text = "Summary"
        Me.uebMyTimesheet.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5, UltraExplorerBarGroup6, UltraExplorerBarGroup7})
        Appearance22.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.ActiveAppearance = Appearance22
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.Appearance = Appearance31
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance28.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Verdana"
        Appearance28.FontData.SizeInPoints = 10.0!
        Appearance28.ForeColor = System.Drawing.Color.White
        Appearance28.TextHAlignAsString = "Left"
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance28
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance27.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.SelectedHeaderAppearance = Appearance27
        Me.uebMyTimesheet.GroupSettings.HeaderButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.uebMyTimesheet.GroupSettings.Style = CType(6, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.uebMyTimesheet.Location = New System.Drawing.Point(748, 36)
        Me.uebMyTimesheet.Name = "uebMyTimesheet"
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.Silver
        Appearance35.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.uebMyTimesheet.NavigationOverflowButtonAreaAppearance = Appearance35
        Appearance29.BackColor = System.Drawing.Color.Gray
        Appearance29.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.uebMyTimesheet.NavigationSplitterAppearance = Appearance29
        Me.uebMyTimesheet.ShowDefaultContextMenu = False
        Me.uebMyTimesheet.Size = New System.Drawing.Size(280, 649)
        Me.uebMyTimesheet.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.uebMyTimesheet.TabIndex = 628
        '
        'tsPMTimesheet
        '
        Me.tsPMTimesheet.BackColor = System.Drawing.Color.White
        Me.tsPMTimesheet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnClose})
        Me.tsPMTimesheet.Location = New System.Drawing.Point(0, 0)
        Me.tsPMTimesheet.Name = "tsPMTimesheet"
        Me.tsPMTimesheet.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPMTimesheet.Size = New System.Drawing.Size(1022, 36)
        Me.tsPMTimesheet.TabIndex = 14
        Me.tsPMTimesheet.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.Visible = False
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'udvDay
        '
        Appearance7.BackColor = System.Drawing.Color.Silver
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Me.udvDay.AllDayEventAreaAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.DarkGray
        Appearance8.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance8.BackGradientStyle = CType(38, Infragistics.Win.GradientStyle)
        Appearance8.BorderColor = System.Drawing.Color.Gainsboro
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.ItalicAsString = "False"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.FontData.SizeInPoints = 8.0!
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.udvDay.Appearance = Appearance8
        Me.udvDay.AppointmentShadowVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.udvDay.AutoAppointmentDialog = False
        Me.udvDay.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.udvDay.CalendarInfo = Me.UltraCalendarInfo1
        Me.udvDay.CalendarLook = Me.UltraCalendarLook1
        Me.udvDay.ContextMenuStrip = Me.cmsViewDetail
        Me.udvDay.CurrentTimeIndicatorVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.udvDay.DayTextFormat = "''"
        Me.udvDay.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.udvDay.Location = New System.Drawing.Point(204, 95)
        Me.udvDay.Name = "udvDay"
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.Gray
        Me.udvDay.NonWorkingHourTimeSlotAppearance = Appearance9
        Appearance33.BackColor = System.Drawing.Color.DimGray
        Appearance33.BorderColor = System.Drawing.Color.White
        Me.udvDay.SelectedTimeSlotAppearance = Appearance33
        Appearance10.BackColor = System.Drawing.Color.Silver
        Me.udvDay.SelectedVisibleDayAppearance = Appearance10
        Me.udvDay.Size = New System.Drawing.Size(544, 588)
        Me.udvDay.TabIndex = 17
        Me.udvDay.Text = "UltraDayView"
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.ForeColor = System.Drawing.Color.Black
        Me.udvDay.TimeSlotDescriptorAppearance = Appearance32
        Me.udvDay.TimeSlotDescriptorLabelStyle = CType(3, Infragistics.Win.UltraWinSchedule.TimeSlotDescriptorLabelStyle)
        Me.udvDay.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.Minutes30
        Me.udvDay.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BorderColor = System.Drawing.Color.Gray
        Me.udvDay.WorkingHourTimeSlotAppearance = Appearance36
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.AllowAllDayEvents = False
        '
        'cmsViewDetail
        '
        Me.cmsViewDetail.BackColor = System.Drawing.Color.White
        Me.cmsViewDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewDetails})
        Me.cmsViewDetail.Name = "cmsViewDetail"
        Me.cmsViewDetail.ShowImageMargin = False
        Me.cmsViewDetail.Size = New System.Drawing.Size(118, 26)
        '
        'tsmiViewDetails
        '
        Me.tsmiViewDetails.Enabled = False
        Me.tsmiViewDetails.Name = "tsmiViewDetails"
        Me.tsmiViewDetails.Size = New System.Drawing.Size(117, 22)
        Me.tsmiViewDetails.Text = "View Details"
        '
        'udmPMTimesheet
        '
        Me.udmPMTimesheet.AnimationSpeed = CType(8, Infragistics.Win.UltraWinDock.AnimationSpeed)
        Me.udmPMTimesheet.AutoHideDelay = 100
        Me.udmPMTimesheet.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.None
        Me.udmPMTimesheet.CaptionButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.udmPMTimesheet.CaptionStyle = CType(6, Infragistics.Win.UltraWinDock.CaptionStyle)
        DockableControlPane4.Control = Me.tvPMTimesheet
        DockableControlPane4.FlyoutSize = New System.Drawing.Size(203, -1)
        DockableControlPane4.OriginalControlBounds = New System.Drawing.Rectangle(0, 36, 217, 657)
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance37.BackColor2 = System.Drawing.Color.White
        Appearance37.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance37.FontData.Name = "Verdana"
        Appearance37.FontData.SizeInPoints = 9.0!
        Appearance37.ForeColor = System.Drawing.Color.White
        DockableControlPane4.Settings.ActiveCaptionAppearance = Appearance37
        DockableControlPane4.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance38.BackColor2 = System.Drawing.Color.White
        Appearance38.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance38.FontData.Name = "Verdana"
        Appearance38.FontData.SizeInPoints = 9.0!
        Appearance38.ForeColor = System.Drawing.Color.White
        DockableControlPane4.Settings.Appearance = Appearance38
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance39.BackColor2 = System.Drawing.Color.White
        Appearance39.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.White
        DockableControlPane4.Settings.CaptionAppearance = Appearance39
        DockableControlPane4.Size = New System.Drawing.Size(100, 100)
        DockableControlPane4.Text = "Project Manager View"
        DockAreaPane4.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane4})
        DockAreaPane4.Size = New System.Drawing.Size(201, 710)
        Me.udmPMTimesheet.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane4})
        Me.udmPMTimesheet.HostControl = Me
        Me.udmPMTimesheet.ShowCloseButton = False
        Me.udmPMTimesheet.ShowDisabledButtons = False
        Me.udmPMTimesheet.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmPMTimesheet.ShowPinButton = False
        Appearance40.BackColor = System.Drawing.Color.Silver
        Me.udmPMTimesheet.SplitterBarAppearance = Appearance40
        Me.udmPMTimesheet.SplitterBarWidth = 2
        Appearance41.BackColor = System.Drawing.Color.Silver
        Me.udmPMTimesheet.UnpinnedTabAreaAppearance = Appearance41
        Me.udmPMTimesheet.UnpinnedTabStyle = CType(9, Infragistics.Win.UltraWinTabs.TabStyle)
        '
        '_frmPMTimesheetDetailsUnpinnedTabAreaLeft
        '
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.Name = "_frmPMTimesheetDetailsUnpinnedTabAreaLeft"
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.Owner = Me.udmPMTimesheet
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft.TabIndex = 629
        '
        '_frmPMTimesheetDetailsUnpinnedTabAreaRight
        '
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.Name = "_frmPMTimesheetDetailsUnpinnedTabAreaRight"
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.Owner = Me.udmPMTimesheet
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaRight.TabIndex = 630
        '
        '_frmPMTimesheetDetailsUnpinnedTabAreaTop
        '
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.Name = "_frmPMTimesheetDetailsUnpinnedTabAreaTop"
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.Owner = Me.udmPMTimesheet
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaTop.TabIndex = 631
        '
        '_frmPMTimesheetDetailsUnpinnedTabAreaBottom
        '
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.Name = "_frmPMTimesheetDetailsUnpinnedTabAreaBottom"
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.Owner = Me.udmPMTimesheet
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom.TabIndex = 632
        '
        '_frmPMTimesheetDetailsAutoHideControl
        '
        Me._frmPMTimesheetDetailsAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMTimesheetDetailsAutoHideControl.Location = New System.Drawing.Point(22, 36)
        Me._frmPMTimesheetDetailsAutoHideControl.Name = "_frmPMTimesheetDetailsAutoHideControl"
        Me._frmPMTimesheetDetailsAutoHideControl.Owner = Me.udmPMTimesheet
        Me._frmPMTimesheetDetailsAutoHideControl.Size = New System.Drawing.Size(205, 657)
        Me._frmPMTimesheetDetailsAutoHideControl.TabIndex = 633
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.udmPMTimesheet
        Me.WindowDockingArea2.Size = New System.Drawing.Size(203, 710)
        Me.WindowDockingArea2.TabIndex = 636
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.tvPMTimesheet)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.udmPMTimesheet
        Me.DockableWindow2.Size = New System.Drawing.Size(201, 710)
        Me.DockableWindow2.TabIndex = 665
        '
        'lblHoliday
        '
        Me.lblHoliday.BackColor = System.Drawing.Color.Transparent
        Me.lblHoliday.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoliday.ForeColor = System.Drawing.Color.Gray
        Me.lblHoliday.Location = New System.Drawing.Point(471, 88)
        Me.lblHoliday.Name = "lblHoliday"
        Me.lblHoliday.Size = New System.Drawing.Size(253, 30)
        Me.lblHoliday.TabIndex = 660
        Me.lblHoliday.Text = "Holiday"
        Me.lblHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHoliday.Visible = False
        '
        'chkShowProject
        '
        Me.chkShowProject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowProject.AutoSize = True
        Me.chkShowProject.Checked = True
        Me.chkShowProject.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowProject.Location = New System.Drawing.Point(748, 9)
        Me.chkShowProject.Name = "chkShowProject"
        Me.chkShowProject.Size = New System.Drawing.Size(132, 17)
        Me.chkShowProject.TabIndex = 638
        Me.chkShowProject.Text = "Show selected project"
        Me.chkShowProject.UseVisualStyleBackColor = True
        '
        'lblLeaveDisplay
        '
        Me.lblLeaveDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblLeaveDisplay.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeaveDisplay.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.lblLeaveDisplay.Location = New System.Drawing.Point(557, -2)
        Me.lblLeaveDisplay.Name = "lblLeaveDisplay"
        Me.lblLeaveDisplay.Size = New System.Drawing.Size(156, 26)
        Me.lblLeaveDisplay.TabIndex = 661
        Me.lblLeaveDisplay.Text = " Leave"
        Me.lblLeaveDisplay.Visible = False
        '
        'ugbDetails
        '
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance46
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblMonth)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblTime)
        Me.ugbDetails.Controls.Add(Me.lblSubHeading)
        Me.ugbDetails.Controls.Add(Me.lblDate)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Controls.Add(Me.lblStatusRejected)
        Me.ugbDetails.Controls.Add(Me.lblStatus)
        Me.ugbDetails.Controls.Add(Me.lblStatusApproved)
        Me.ugbDetails.Controls.Add(Me.picLock)
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance42
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(203, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(545, 58)
        Me.ugbDetails.TabIndex = 664
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMonth.Location = New System.Drawing.Point(402, 16)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(89, 18)
        Me.lblMonth.TabIndex = 663
        Me.lblMonth.Text = "Feb 2011"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = My.Resources.Resources.green_right
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(497, 13)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.ttPMTimesheet.SetToolTip(Me.btnNext, "Next")
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Location = New System.Drawing.Point(11, 11)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(81, 32)
        Me.lblTime.TabIndex = 664
        Me.lblTime.Text = "Time"
        '
        'lblSubHeading
        '
        Me.lblSubHeading.AutoSize = True
        Me.lblSubHeading.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSubHeading.Location = New System.Drawing.Point(86, 11)
        Me.lblSubHeading.Name = "lblSubHeading"
        Me.lblSubHeading.Size = New System.Drawing.Size(166, 32)
        Me.lblSubHeading.TabIndex = 663
        Me.lblSubHeading.Text = "Sheet (PM)"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(357, 7)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(49, 32)
        Me.lblDate.TabIndex = 662
        Me.lblDate.Text = "05"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = My.Resources.Resources.green_left
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(323, 13)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.ttPMTimesheet.SetToolTip(Me.btnPrev, "Previous")
        Me.btnPrev.UseVisualStyleBackColor = False
        '
        'lblStatusRejected
        '
        Me.lblStatusRejected.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusRejected.Image = My.Resources.Resources.lock_rejected
        Me.lblStatusRejected.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStatusRejected.Location = New System.Drawing.Point(254, 7)
        Me.lblStatusRejected.Name = "lblStatusRejected"
        Me.lblStatusRejected.Size = New System.Drawing.Size(38, 49)
        Me.lblStatusRejected.TabIndex = 627
        Me.lblStatusRejected.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttPMTimesheet.SetToolTip(Me.lblStatusRejected, "Rejected")
        Me.lblStatusRejected.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Image = My.Resources.Resources.lock
        Me.lblStatus.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStatus.Location = New System.Drawing.Point(254, 7)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(63, 49)
        Me.lblStatus.TabIndex = 624
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttPMTimesheet.SetToolTip(Me.lblStatus, "Submitted")
        Me.lblStatus.Visible = False
        '
        'lblStatusApproved
        '
        Me.lblStatusApproved.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusApproved.Image = My.Resources.Resources.lock_approved
        Me.lblStatusApproved.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStatusApproved.Location = New System.Drawing.Point(254, 7)
        Me.lblStatusApproved.Name = "lblStatusApproved"
        Me.lblStatusApproved.Size = New System.Drawing.Size(63, 49)
        Me.lblStatusApproved.TabIndex = 628
        Me.lblStatusApproved.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttPMTimesheet.SetToolTip(Me.lblStatusApproved, "Approved")
        Me.lblStatusApproved.Visible = False
        '
        'picLock
        '
        Me.picLock.BackColor = System.Drawing.Color.Transparent
        Me.picLock.Image = My.Resources.Resources.lock_open
        Me.picLock.Location = New System.Drawing.Point(254, 7)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(26, 31)
        Me.picLock.TabIndex = 662
        Me.picLock.TabStop = False
        Me.picLock.Visible = False
        '
        'frmPMTimesheetDetails
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmPMTimesheetDetailsAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblLeaveDisplay)
        Me.Controls.Add(Me.lblHoliday)
        Me.Controls.Add(Me.uebMyTimesheet)
        Me.Controls.Add(Me.chkShowProject)
        Me.Controls.Add(Me.udvDay)
        Me.Controls.Add(Me._frmPMTimesheetDetailsUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmPMTimesheetDetailsUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmPMTimesheetDetailsUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmPMTimesheetDetailsUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me.tsPMTimesheet)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmPMTimesheetDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Timesheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.uebccGeneral.ResumeLayout(False)
        Me.uebccGeneral.PerformLayout()
        CType(Me.umvmMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uteNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccAttachment.ResumeLayout(False)
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccLink.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccFTP.ResumeLayout(False)
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccOTReason.ResumeLayout(False)
        CType(Me.grdOTReason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccExpense.ResumeLayout(False)
        CType(Me.grdExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebccSummary.ResumeLayout(False)
        CType(Me.grdProjectSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTaskSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uebMyTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uebMyTimesheet.ResumeLayout(False)
        Me.tsPMTimesheet.ResumeLayout(False)
        Me.tsPMTimesheet.PerformLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsViewDetail.ResumeLayout(False)
        CType(Me.udmPMTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
