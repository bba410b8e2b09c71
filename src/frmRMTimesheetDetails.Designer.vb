Partial Class frmRMTimesheetDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRMTimesheetDetails))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DockAreaPane3 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("50b9d199-0e7e-4577-9eb2-c6eba1c13fe7"))
        Dim DockableControlPane5 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("71f58def-5a64-459a-88d2-73b411792b01"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("50b9d199-0e7e-4577-9eb2-c6eba1c13fe7"), -1)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.uebccGeneral = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.btnPreMonth = New System.Windows.Forms.Button()
        Me.btnNxtMnth = New System.Windows.Forms.Button()
        Me.lblOvertimeReason = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.lblimgExpense = New System.Windows.Forms.Label()
        Me.lblAtt = New System.Windows.Forms.Label()
        Me.umvmMonth = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti()
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lblLeave = New System.Windows.Forms.Label()
        Me.llOtHrs = New System.Windows.Forms.LinkLabel()
        Me.uteNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnNotes = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.uebccAttachment = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.btnAddAtt = New System.Windows.Forms.Button()
        Me.grdAttachment = New System.Windows.Forms.DataGridView()
        Me.btnViewAtt = New System.Windows.Forms.Button()
        Me.btnDelAtt = New System.Windows.Forms.Button()
        Me.uebccLink = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.btnAddLink = New System.Windows.Forms.Button()
        Me.grdLink = New System.Windows.Forms.DataGridView()
        Me.btnDeleteLink = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.uebccFTP = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.btnAddFTP = New System.Windows.Forms.Button()
        Me.grdFTP = New System.Windows.Forms.DataGridView()
        Me.btnViewFTP = New System.Windows.Forms.Button()
        Me.btnDeleteFTP = New System.Windows.Forms.Button()
        Me.uebccOTReason = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.btnDeleteOTRsn = New System.Windows.Forms.Button()
        Me.grdOTReason = New System.Windows.Forms.DataGridView()
        Me.btnEditOTRsn = New System.Windows.Forms.Button()
        Me.uebccExpense = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.grdExpense = New System.Windows.Forms.DataGridView()
        Me.lblExpStatus = New System.Windows.Forms.Label()
        Me.uebccSummary = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.lblTaskSummary = New System.Windows.Forms.Label()
        Me.lblProjectSummary = New System.Windows.Forms.Label()
        Me.grdProjectSummary = New System.Windows.Forms.DataGridView()
        Me.grdTaskSummary = New System.Windows.Forms.DataGridView()
        Me.tvRMTimesheet = New System.Windows.Forms.TreeView()
        Me.uebMyTimesheet = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.tsRMTimesheet = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.udmRMTimesheetDetail = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmRMTimesheetDetailsAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl()
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.lblHoliday = New System.Windows.Forms.Label()
        Me.lblLeaveDisplay = New System.Windows.Forms.Label()
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.udvDay = New Infragistics.Win.UltraWinSchedule.UltraDayView()
        Me.cmsRMViewDetails = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiViewDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblSubHeading = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.lblStatusRejected = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblStatusApproved = New System.Windows.Forms.Label()
        Me.picLock = New System.Windows.Forms.PictureBox()
        Me.ttRMTimesheet = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.tsRMTimesheet.SuspendLayout()
        CType(Me.udmRMTimesheetDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRMViewDetails.SuspendLayout()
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
        Me.uebccGeneral.Size = New System.Drawing.Size(273, 447)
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
        Me.btnPreMonth.Location = New System.Drawing.Point(7, 0)
        Me.btnPreMonth.Name = "btnPreMonth"
        Me.btnPreMonth.Size = New System.Drawing.Size(30, 19)
        Me.btnPreMonth.TabIndex = 663
        Me.ttRMTimesheet.SetToolTip(Me.btnPreMonth, "Previous")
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
        Me.btnNxtMnth.Location = New System.Drawing.Point(243, -1)
        Me.btnNxtMnth.Name = "btnNxtMnth"
        Me.btnNxtMnth.Size = New System.Drawing.Size(30, 19)
        Me.btnNxtMnth.TabIndex = 662
        Me.ttRMTimesheet.SetToolTip(Me.btnNxtMnth, "Next")
        Me.btnNxtMnth.UseVisualStyleBackColor = True
        '
        'lblOvertimeReason
        '
        Me.lblOvertimeReason.AutoEllipsis = True
        Me.lblOvertimeReason.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOvertimeReason.ForeColor = System.Drawing.Color.Black
        Me.lblOvertimeReason.Location = New System.Drawing.Point(27, 317)
        Me.lblOvertimeReason.Name = "lblOvertimeReason"
        Me.lblOvertimeReason.Size = New System.Drawing.Size(240, 14)
        Me.lblOvertimeReason.TabIndex = 632
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.ForeColor = System.Drawing.Color.DimGray
        Me.lblNotes.Location = New System.Drawing.Point(28, 161)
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
        Me.lblimgExpense.Location = New System.Drawing.Point(50, 410)
        Me.lblimgExpense.Name = "lblimgExpense"
        Me.lblimgExpense.Size = New System.Drawing.Size(42, 48)
        Me.lblimgExpense.TabIndex = 623
        Me.lblimgExpense.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttRMTimesheet.SetToolTip(Me.lblimgExpense, "Expense")
        '
        'lblAtt
        '
        Me.lblAtt.BackColor = System.Drawing.Color.Transparent
        Me.lblAtt.Image = My.Resources.Resources.attach_file
        Me.lblAtt.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAtt.Location = New System.Drawing.Point(11, 410)
        Me.lblAtt.Name = "lblAtt"
        Me.lblAtt.Size = New System.Drawing.Size(42, 48)
        Me.lblAtt.TabIndex = 626
        Me.lblAtt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttRMTimesheet.SetToolTip(Me.lblAtt, "Attachment")
        '
        'umvmMonth
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.White
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance31.BorderColor = System.Drawing.Color.Transparent
        Appearance31.FontData.SizeInPoints = 10.0!
        Appearance31.ForeColor = System.Drawing.Color.Black
        Me.umvmMonth.Appearance = Appearance31
        Me.umvmMonth.BackColor = System.Drawing.Color.White
        Me.umvmMonth.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.umvmMonth.BorderStyleDay = Infragistics.Win.UIElementBorderStyle.None
        Me.umvmMonth.CalendarLook = Me.UltraCalendarLook1
        Me.umvmMonth.DayDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyle.DayNumberOnly
        Me.umvmMonth.DayOfWeekCaptionStyle = Infragistics.Win.UltraWinSchedule.DayOfWeekCaptionStyle.ShortDescription
        Me.umvmMonth.Location = New System.Drawing.Point(-15, -1)
        Me.umvmMonth.MonthHeaderPadding = New System.Drawing.Size(1, 1)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.umvmMonth.MonthPopupAppearance = Appearance32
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
        Appearance33.BackColor = System.Drawing.Color.LightGray
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance33.FontData.BoldAsString = "False"
        Me.UltraCalendarLook1.AppointmentAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraCalendarLook1.DayHeaderAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Verdana"
        Appearance35.FontData.SizeInPoints = 10.0!
        Me.UltraCalendarLook1.MonthHeaderAppearance = Appearance35
        Appearance36.BackColor = System.Drawing.Color.LightGray
        Appearance36.BackColor2 = System.Drawing.Color.White
        ScrollBarLook1.Appearance = Appearance36
        Appearance18.BackColor = System.Drawing.Color.Gainsboro
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.GlassLeft37
        ScrollBarLook1.TrackAppearance = Appearance18
        ScrollBarLook1.ViewStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarViewStyle.Office2007
        Me.UltraCalendarLook1.ScrollBarLook = ScrollBarLook1
        Appearance19.BackColor = System.Drawing.Color.LightGray
        Me.UltraCalendarLook1.SelectedDayAppearance = Appearance19
        Me.UltraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2007
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.FontData.SizeInPoints = 10.0!
        Me.UltraCalendarLook1.WeekAppearance = Appearance20
        '
        'lblLeave
        '
        Me.lblLeave.BackColor = System.Drawing.Color.Transparent
        Me.lblLeave.Image = My.Resources.Resources.leave
        Me.lblLeave.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLeave.Location = New System.Drawing.Point(90, 410)
        Me.lblLeave.Name = "lblLeave"
        Me.lblLeave.Size = New System.Drawing.Size(60, 50)
        Me.lblLeave.TabIndex = 625
        Me.lblLeave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ttRMTimesheet.SetToolTip(Me.lblLeave, "Leave")
        '
        'llOtHrs
        '
        Me.llOtHrs.AutoSize = True
        Me.llOtHrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llOtHrs.ForeColor = System.Drawing.Color.Maroon
        Me.llOtHrs.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llOtHrs.LinkColor = System.Drawing.Color.Black
        Me.llOtHrs.Location = New System.Drawing.Point(27, 298)
        Me.llOtHrs.Name = "llOtHrs"
        Me.llOtHrs.Size = New System.Drawing.Size(63, 13)
        Me.llOtHrs.TabIndex = 622
        Me.llOtHrs.TabStop = True
        Me.llOtHrs.Text = "OT hrs      0"
        '
        'uteNotes
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Me.uteNotes.Appearance = Appearance4
        Me.uteNotes.BackColor = System.Drawing.Color.White
        Me.uteNotes.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.uteNotes.Location = New System.Drawing.Point(29, 180)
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
        Me.btnNotes.Location = New System.Drawing.Point(254, 161)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(17, 13)
        Me.btnNotes.TabIndex = 622
        Me.btnNotes.UseVisualStyleBackColor = True
        Me.btnNotes.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(27, 285)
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
        Me.uebccAttachment.Size = New System.Drawing.Size(273, 447)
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
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.Gray
        Me.grdAttachment.Location = New System.Drawing.Point(16, 29)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle5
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
        Me.ttRMTimesheet.SetToolTip(Me.btnViewAtt, "View Attachment")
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
        Me.uebccLink.Size = New System.Drawing.Size(273, 447)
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
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdLink.BackgroundColor = System.Drawing.Color.White
        Me.grdLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLink.EnableHeadersVisualStyles = False
        Me.grdLink.GridColor = System.Drawing.Color.Gray
        Me.grdLink.Location = New System.Drawing.Point(7, 38)
        Me.grdLink.MultiSelect = False
        Me.grdLink.Name = "grdLink"
        Me.grdLink.ReadOnly = True
        Me.grdLink.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.RowsDefaultCellStyle = DataGridViewCellStyle8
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
        Me.ttRMTimesheet.SetToolTip(Me.btnView, "View Link")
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
        Me.uebccFTP.Size = New System.Drawing.Size(273, 447)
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
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(3, 39)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle19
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
        Me.ttRMTimesheet.SetToolTip(Me.btnViewFTP, "View FTP")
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
        Me.uebccOTReason.Size = New System.Drawing.Size(273, 447)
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
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOTReason.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdOTReason.BackgroundColor = System.Drawing.Color.White
        Me.grdOTReason.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdOTReason.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdOTReason.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOTReason.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdOTReason.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOTReason.EnableHeadersVisualStyles = False
        Me.grdOTReason.GridColor = System.Drawing.Color.Gray
        Me.grdOTReason.Location = New System.Drawing.Point(7, 32)
        Me.grdOTReason.MultiSelect = False
        Me.grdOTReason.Name = "grdOTReason"
        Me.grdOTReason.ReadOnly = True
        Me.grdOTReason.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOTReason.RowsDefaultCellStyle = DataGridViewCellStyle12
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
        Me.uebccExpense.Size = New System.Drawing.Size(273, 447)
        Me.uebccExpense.TabIndex = 3
        Me.uebccExpense.Visible = False
        '
        'grdExpense
        '
        Me.grdExpense.AllowUserToAddRows = False
        Me.grdExpense.AllowUserToDeleteRows = False
        Me.grdExpense.AllowUserToResizeRows = False
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpense.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdExpense.BackgroundColor = System.Drawing.Color.White
        Me.grdExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdExpense.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdExpense.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExpense.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdExpense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExpense.EnableHeadersVisualStyles = False
        Me.grdExpense.GridColor = System.Drawing.Color.Gray
        Me.grdExpense.Location = New System.Drawing.Point(14, 30)
        Me.grdExpense.MultiSelect = False
        Me.grdExpense.Name = "grdExpense"
        Me.grdExpense.ReadOnly = True
        Me.grdExpense.RowHeadersVisible = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpense.RowsDefaultCellStyle = DataGridViewCellStyle15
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
        Me.uebccSummary.Controls.Add(Me.lblTaskSummary)
        Me.uebccSummary.Controls.Add(Me.lblProjectSummary)
        Me.uebccSummary.Controls.Add(Me.grdProjectSummary)
        Me.uebccSummary.Controls.Add(Me.grdTaskSummary)
        Me.uebccSummary.Location = New System.Drawing.Point(-10000, -10000)
        Me.uebccSummary.Name = "uebccSummary"
        Me.uebccSummary.Size = New System.Drawing.Size(273, 447)
        Me.uebccSummary.TabIndex = 2
        Me.uebccSummary.Visible = False
        '
        'lblTaskSummary
        '
        Me.lblTaskSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblTaskSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskSummary.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaskSummary.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTaskSummary.Location = New System.Drawing.Point(13, 170)
        Me.lblTaskSummary.Name = "lblTaskSummary"
        Me.lblTaskSummary.Size = New System.Drawing.Size(109, 20)
        Me.lblTaskSummary.TabIndex = 639
        Me.lblTaskSummary.Text = "Task Summary"
        '
        'lblProjectSummary
        '
        Me.lblProjectSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblProjectSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectSummary.ForeColor = System.Drawing.Color.DimGray
        Me.lblProjectSummary.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProjectSummary.Location = New System.Drawing.Point(11, 30)
        Me.lblProjectSummary.Name = "lblProjectSummary"
        Me.lblProjectSummary.Size = New System.Drawing.Size(109, 20)
        Me.lblProjectSummary.TabIndex = 638
        Me.lblProjectSummary.Text = "Project Summary"
        '
        'grdProjectSummary
        '
        Me.grdProjectSummary.AllowUserToAddRows = False
        Me.grdProjectSummary.AllowUserToDeleteRows = False
        Me.grdProjectSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProjectSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdProjectSummary.BackgroundColor = System.Drawing.Color.White
        Me.grdProjectSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProjectSummary.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdProjectSummary.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProjectSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grdProjectSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProjectSummary.EnableHeadersVisualStyles = False
        Me.grdProjectSummary.GridColor = System.Drawing.Color.Gray
        Me.grdProjectSummary.Location = New System.Drawing.Point(12, 52)
        Me.grdProjectSummary.Name = "grdProjectSummary"
        Me.grdProjectSummary.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProjectSummary.RowsDefaultCellStyle = DataGridViewCellStyle2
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
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTaskSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdTaskSummary.BackgroundColor = System.Drawing.Color.White
        Me.grdTaskSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTaskSummary.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Raised]
        Me.grdTaskSummary.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaskSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdTaskSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTaskSummary.EnableHeadersVisualStyles = False
        Me.grdTaskSummary.GridColor = System.Drawing.Color.Gray
        Me.grdTaskSummary.Location = New System.Drawing.Point(12, 193)
        Me.grdTaskSummary.Name = "grdTaskSummary"
        Me.grdTaskSummary.RowHeadersVisible = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTaskSummary.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdTaskSummary.RowTemplate.Height = 18
        Me.grdTaskSummary.RowTemplate.ReadOnly = True
        Me.grdTaskSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTaskSummary.Size = New System.Drawing.Size(244, 106)
        Me.grdTaskSummary.TabIndex = 64
        '
        'tvRMTimesheet
        '
        Me.tvRMTimesheet.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvRMTimesheet.ForeColor = System.Drawing.Color.Black
        Me.tvRMTimesheet.HideSelection = False
        Me.tvRMTimesheet.Location = New System.Drawing.Point(0, 19)
        Me.tvRMTimesheet.Name = "tvRMTimesheet"
        Me.tvRMTimesheet.Size = New System.Drawing.Size(201, 691)
        Me.tvRMTimesheet.TabIndex = 17
        '
        'uebMyTimesheet
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.uebMyTimesheet.Appearance = Appearance2
        Me.uebMyTimesheet.Controls.Add(Me.uebccGeneral)
        Me.uebMyTimesheet.Controls.Add(Me.uebccAttachment)
        Me.uebMyTimesheet.Controls.Add(Me.uebccSummary)
        Me.uebMyTimesheet.Controls.Add(Me.uebccExpense)
        Me.uebMyTimesheet.Controls.Add(Me.uebccOTReason)
        Me.uebMyTimesheet.Controls.Add(Me.uebccFTP)
        Me.uebMyTimesheet.Controls.Add(Me.uebccLink)
        UltraExplorerBarGroup11.Container = Me.uebccGeneral
        UltraExplorerBarGroup11.Text = "General"
        UltraExplorerBarGroup12.Container = Me.uebccAttachment
        UltraExplorerBarGroup12.Text = "Attachment"
        UltraExplorerBarGroup13.Container = Me.uebccLink
        UltraExplorerBarGroup13.Expanded = False
        UltraExplorerBarGroup13.Text = "Link"
        UltraExplorerBarGroup14.Container = Me.uebccFTP
        UltraExplorerBarGroup14.Text = "Attachment (S)"
        UltraExplorerBarGroup15.Container = Me.uebccOTReason
        UltraExplorerBarGroup15.Text = "OT Reason"
        UltraExplorerBarGroup15.Visible = False
        UltraExplorerBarGroup16.Container = Me.uebccExpense
        UltraExplorerBarGroup16.Text = "Expense"
        UltraExplorerBarGroup17.Container = Me.uebccSummary
        UltraExplorerBarGroup17.Expanded = False
        UltraExplorerBarGroup17.Text = "Summary"
        Me.uebMyTimesheet.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup11, UltraExplorerBarGroup12, UltraExplorerBarGroup13, UltraExplorerBarGroup14, UltraExplorerBarGroup15, UltraExplorerBarGroup16, UltraExplorerBarGroup17})
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.ActiveAppearance = Appearance24
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.Appearance = Appearance21
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Verdana"
        Appearance25.FontData.SizeInPoints = 10.0!
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.TextHAlignAsString = "Left"
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance25
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uebMyTimesheet.GroupSettings.AppearancesSmall.SelectedHeaderAppearance = Appearance22
        Me.uebMyTimesheet.GroupSettings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftExtended
        Me.uebMyTimesheet.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        Me.uebMyTimesheet.Location = New System.Drawing.Point(739, 36)
        Me.uebMyTimesheet.Name = "uebMyTimesheet"
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.Silver
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.uebMyTimesheet.NavigationOverflowButtonAreaAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.Gray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.uebMyTimesheet.NavigationSplitterAppearance = Appearance10
        Me.uebMyTimesheet.ShowDefaultContextMenu = False
        Me.uebMyTimesheet.Size = New System.Drawing.Size(285, 648)
        Me.uebMyTimesheet.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.uebMyTimesheet.TabIndex = 637
        '
        'tsRMTimesheet
        '
        Me.tsRMTimesheet.BackColor = System.Drawing.Color.White
        Me.tsRMTimesheet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnClose})
        Me.tsRMTimesheet.Location = New System.Drawing.Point(0, 0)
        Me.tsRMTimesheet.Name = "tsRMTimesheet"
        Me.tsRMTimesheet.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsRMTimesheet.Size = New System.Drawing.Size(1022, 36)
        Me.tsRMTimesheet.TabIndex = 15
        Me.tsRMTimesheet.Text = "ToolStrip"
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
        'udmRMTimesheetDetail
        '
        Me.udmRMTimesheetDetail.AnimationSpeed = Infragistics.Win.UltraWinDock.AnimationSpeed.Medium
        Me.udmRMTimesheetDetail.AutoHideDelay = 100
        Me.udmRMTimesheetDetail.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.None
        Me.udmRMTimesheetDetail.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.udmRMTimesheetDetail.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.MediumCompact
        DockableControlPane5.Control = Me.tvRMTimesheet
        DockableControlPane5.FlyoutSize = New System.Drawing.Size(203, -1)
        DockableControlPane5.OriginalControlBounds = New System.Drawing.Rectangle(1, 38, 217, 636)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.FontData.Name = "Verdana"
        Appearance17.FontData.SizeInPoints = 9.0!
        Appearance17.ForeColor = System.Drawing.Color.White
        DockableControlPane5.Settings.ActiveCaptionAppearance = Appearance17
        DockableControlPane5.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane5.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.FontData.Name = "Verdana"
        Appearance11.FontData.SizeInPoints = 9.0!
        Appearance11.ForeColor = System.Drawing.Color.White
        DockableControlPane5.Settings.Appearance = Appearance11
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        DockableControlPane5.Settings.CaptionAppearance = Appearance1
        DockableControlPane5.Size = New System.Drawing.Size(100, 100)
        DockableControlPane5.Text = "Reporting Manager View"
        DockAreaPane3.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane5})
        DockAreaPane3.Size = New System.Drawing.Size(201, 710)
        Me.udmRMTimesheetDetail.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane3})
        Me.udmRMTimesheetDetail.HostControl = Me
        Me.udmRMTimesheetDetail.ShowCloseButton = False
        Me.udmRMTimesheetDetail.ShowDisabledButtons = False
        Me.udmRMTimesheetDetail.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmRMTimesheetDetail.ShowPinButton = False
        Appearance16.BackColor = System.Drawing.Color.Silver
        Me.udmRMTimesheetDetail.SplitterBarAppearance = Appearance16
        Me.udmRMTimesheetDetail.SplitterBarWidth = 2
        Appearance23.BackColor = System.Drawing.Color.Silver
        Me.udmRMTimesheetDetail.UnpinnedTabAreaAppearance = Appearance23
        Me.udmRMTimesheetDetail.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.VisualStudio2005
        '
        '_frmRMTimesheetDetailsUnpinnedTabAreaLeft
        '
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.Name = "_frmRMTimesheetDetailsUnpinnedTabAreaLeft"
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.Owner = Me.udmRMTimesheetDetail
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft.TabIndex = 18
        '
        '_frmRMTimesheetDetailsUnpinnedTabAreaRight
        '
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.Name = "_frmRMTimesheetDetailsUnpinnedTabAreaRight"
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.Owner = Me.udmRMTimesheetDetail
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaRight.TabIndex = 19
        '
        '_frmRMTimesheetDetailsUnpinnedTabAreaTop
        '
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.Name = "_frmRMTimesheetDetailsUnpinnedTabAreaTop"
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.Owner = Me.udmRMTimesheetDetail
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaTop.TabIndex = 20
        '
        '_frmRMTimesheetDetailsUnpinnedTabAreaBottom
        '
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.Name = "_frmRMTimesheetDetailsUnpinnedTabAreaBottom"
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.Owner = Me.udmRMTimesheetDetail
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom.TabIndex = 21
        '
        '_frmRMTimesheetDetailsAutoHideControl
        '
        Me._frmRMTimesheetDetailsAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMTimesheetDetailsAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmRMTimesheetDetailsAutoHideControl.Name = "_frmRMTimesheetDetailsAutoHideControl"
        Me._frmRMTimesheetDetailsAutoHideControl.Owner = Me.udmRMTimesheetDetail
        Me._frmRMTimesheetDetailsAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmRMTimesheetDetailsAutoHideControl.TabIndex = 22
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmRMTimesheetDetail
        Me.WindowDockingArea1.Size = New System.Drawing.Size(203, 710)
        Me.WindowDockingArea1.TabIndex = 23
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvRMTimesheet)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmRMTimesheetDetail
        Me.DockableWindow1.Size = New System.Drawing.Size(201, 710)
        Me.DockableWindow1.TabIndex = 665
        '
        'lblHoliday
        '
        Me.lblHoliday.BackColor = System.Drawing.Color.Transparent
        Me.lblHoliday.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoliday.ForeColor = System.Drawing.Color.Gray
        Me.lblHoliday.Location = New System.Drawing.Point(457, 89)
        Me.lblHoliday.Name = "lblHoliday"
        Me.lblHoliday.Size = New System.Drawing.Size(258, 26)
        Me.lblHoliday.TabIndex = 660
        Me.lblHoliday.Text = "Holiday"
        Me.lblHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHoliday.Visible = False
        '
        'lblLeaveDisplay
        '
        Me.lblLeaveDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblLeaveDisplay.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeaveDisplay.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.lblLeaveDisplay.Location = New System.Drawing.Point(639, -1)
        Me.lblLeaveDisplay.Name = "lblLeaveDisplay"
        Me.lblLeaveDisplay.Size = New System.Drawing.Size(156, 23)
        Me.lblLeaveDisplay.TabIndex = 661
        Me.lblLeaveDisplay.Text = " Leave"
        Me.lblLeaveDisplay.Visible = False
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.AllowAllDayEvents = False
        '
        'udvDay
        '
        Appearance5.BackColor = System.Drawing.Color.Silver
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Me.udvDay.AllDayEventAreaAppearance = Appearance5
        Appearance8.BackColor = System.Drawing.Color.DarkGray
        Appearance8.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithGlassTop50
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
        Me.udvDay.ContextMenuStrip = Me.cmsRMViewDetails
        Me.udvDay.CurrentTimeIndicatorVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.udvDay.DayTextFormat = "''"
        Me.udvDay.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.udvDay.Location = New System.Drawing.Point(203, 86)
        Me.udvDay.Name = "udvDay"
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BorderColor = System.Drawing.Color.Gray
        Me.udvDay.NonWorkingHourTimeSlotAppearance = Appearance6
        Appearance3.BackColor = System.Drawing.Color.DimGray
        Appearance3.BorderColor = System.Drawing.Color.White
        Me.udvDay.SelectedTimeSlotAppearance = Appearance3
        Appearance7.BackColor = System.Drawing.Color.Silver
        Me.udvDay.SelectedVisibleDayAppearance = Appearance7
        Me.udvDay.Size = New System.Drawing.Size(537, 598)
        Me.udvDay.TabIndex = 640
        Me.udvDay.Text = "UltraDayView"
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.udvDay.TimeSlotDescriptorAppearance = Appearance15
        Me.udvDay.TimeSlotDescriptorLabelStyle = Infragistics.Win.UltraWinSchedule.TimeSlotDescriptorLabelStyle.ShortTime
        Me.udvDay.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.ThirtyMinutes
        Me.udvDay.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.Color.Gray
        Me.udvDay.WorkingHourTimeSlotAppearance = Appearance14
        '
        'cmsRMViewDetails
        '
        Me.cmsRMViewDetails.BackColor = System.Drawing.Color.White
        Me.cmsRMViewDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewDetails})
        Me.cmsRMViewDetails.Name = "cmsRMViewDetails"
        Me.cmsRMViewDetails.ShowImageMargin = False
        Me.cmsRMViewDetails.Size = New System.Drawing.Size(118, 26)
        '
        'tsmiViewDetails
        '
        Me.tsmiViewDetails.Enabled = False
        Me.tsmiViewDetails.Name = "tsmiViewDetails"
        Me.tsmiViewDetails.Size = New System.Drawing.Size(117, 22)
        Me.tsmiViewDetails.Text = "View Details"
        '
        'ugbDetails
        '
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance30
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007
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
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance29
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.RightOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(203, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(537, 58)
        Me.ugbDetails.TabIndex = 664
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMonth.Location = New System.Drawing.Point(392, 16)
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
        Me.btnNext.Location = New System.Drawing.Point(487, 13)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.ttRMTimesheet.SetToolTip(Me.btnNext, "Next")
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
        Me.lblSubHeading.Size = New System.Drawing.Size(169, 32)
        Me.lblSubHeading.TabIndex = 663
        Me.lblSubHeading.Text = "Sheet (RM)"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(347, 7)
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
        Me.btnPrev.Location = New System.Drawing.Point(313, 13)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.ttRMTimesheet.SetToolTip(Me.btnPrev, "Previous")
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
        Me.ttRMTimesheet.SetToolTip(Me.lblStatusRejected, "Rejected")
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
        Me.ttRMTimesheet.SetToolTip(Me.lblStatus, "Submitted")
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
        Me.ttRMTimesheet.SetToolTip(Me.lblStatusApproved, "Approved")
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
        'frmRMTimesheetDetails
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmRMTimesheetDetailsAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblLeaveDisplay)
        Me.Controls.Add(Me.lblHoliday)
        Me.Controls.Add(Me.uebMyTimesheet)
        Me.Controls.Add(Me.udvDay)
        Me.Controls.Add(Me._frmRMTimesheetDetailsUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmRMTimesheetDetailsUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmRMTimesheetDetailsUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmRMTimesheetDetailsUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsRMTimesheet)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRMTimesheetDetails"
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
        Me.tsRMTimesheet.ResumeLayout(False)
        Me.tsRMTimesheet.PerformLayout()
        CType(Me.udmRMTimesheetDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRMViewDetails.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
