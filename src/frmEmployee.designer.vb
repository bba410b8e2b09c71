Partial Class frmEmployee
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.btnRefreshHoliday = New System.Windows.Forms.Button()
        Me.btnAddHoliday = New System.Windows.Forms.Button()
        Me.cboHldLst = New System.Windows.Forms.ComboBox()
        Me.lblHldList = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.cboReportingManager = New System.Windows.Forms.ComboBox()
        Me.txtEmpMobileNo = New System.Windows.Forms.TextBox()
        Me.lblReportingManager = New System.Windows.Forms.Label()
        Me.btnResfresh = New System.Windows.Forms.Button()
        Me.txtEmpEMail = New System.Windows.Forms.TextBox()
        Me.btnLReason = New System.Windows.Forms.Button()
        Me.txtEmpTelephoneNo = New System.Windows.Forms.TextBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.txtEmpAddress = New System.Windows.Forms.TextBox()
        Me.cboLeavingReason = New System.Windows.Forms.ComboBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.dtpLeaveDate = New System.Windows.Forms.DateTimePicker()
        Me.txtEmpName = New System.Windows.Forms.TextBox()
        Me.dtpJoinDate = New System.Windows.Forms.DateTimePicker()
        Me.btnEmployee = New System.Windows.Forms.Button()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblLeavingReason = New System.Windows.Forms.Label()
        Me.lblDesignation = New System.Windows.Forms.Label()
        Me.lblLeaveDate = New System.Windows.Forms.Label()
        Me.lblMobileNO = New System.Windows.Forms.Label()
        Me.lblJoinDate = New System.Windows.Forms.Label()
        Me.cboDesignation = New System.Windows.Forms.ComboBox()
        Me.lblTelephoneNo = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.utpcOthers = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblAdditional = New System.Windows.Forms.Label()
        Me.lblOTCPH = New System.Windows.Forms.Label()
        Me.txtOTCPH = New System.Windows.Forms.TextBox()
        Me.txtBDED = New System.Windows.Forms.TextBox()
        Me.lblLOB = New System.Windows.Forms.Label()
        Me.lblBDED = New System.Windows.Forms.Label()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.txtBaseHrs = New System.Windows.Forms.TextBox()
        Me.lblLOC = New System.Windows.Forms.Label()
        Me.lblBasehrs = New System.Windows.Forms.Label()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.txtCC = New System.Windows.Forms.TextBox()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.txtLOC = New System.Windows.Forms.TextBox()
        Me.txtLOB = New System.Windows.Forms.TextBox()
        Me.utpcProject = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPMOf = New System.Windows.Forms.Label()
        Me.grdPMOf = New System.Windows.Forms.DataGridView()
        Me.btnEmpProDelete = New System.Windows.Forms.Button()
        Me.btnEmpProAdd = New System.Windows.Forms.Button()
        Me.lblProjectList = New System.Windows.Forms.Label()
        Me.grdEmpProject = New System.Windows.Forms.DataGridView()
        Me.utpcTask = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnEmpTkDelete = New System.Windows.Forms.Button()
        Me.btnEmpTkAdd = New System.Windows.Forms.Button()
        Me.lblTaskList = New System.Windows.Forms.Label()
        Me.grdEmpTask = New System.Windows.Forms.DataGridView()
        Me.utpcAdhoc = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblAdhEmp = New System.Windows.Forms.Label()
        Me.lblAdhPro = New System.Windows.Forms.Label()
        Me.btnAdEmpDelete = New System.Windows.Forms.Button()
        Me.btnAdProDelete = New System.Windows.Forms.Button()
        Me.btnAdEmpAdd = New System.Windows.Forms.Button()
        Me.grdAdProject = New System.Windows.Forms.DataGridView()
        Me.grdAEmployee = New System.Windows.Forms.DataGridView()
        Me.btnAdProAdd = New System.Windows.Forms.Button()
        Me.utpcLeave = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnLeaveEdit = New System.Windows.Forms.Button()
        Me.btnLeaveDelete = New System.Windows.Forms.Button()
        Me.btnLeaveAdd = New System.Windows.Forms.Button()
        Me.grdLeave = New System.Windows.Forms.DataGridView()
        Me.dtpEffectiveDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEffectiveDate = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnRefreshPro = New System.Windows.Forms.Button()
        Me.btnProfile = New System.Windows.Forms.Button()
        Me.lblLoginID = New System.Windows.Forms.Label()
        Me.cboProfile = New System.Windows.Forms.ComboBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblProfile = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.grdEmployee = New System.Windows.Forms.DataGridView()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.epEmployee = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grpsearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.cboSRM = New System.Windows.Forms.ComboBox()
        Me.cboSDesignation = New System.Windows.Forms.ComboBox()
        Me.lblSRM = New System.Windows.Forms.Label()
        Me.lblSDesignation = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtEName_Search = New System.Windows.Forms.TextBox()
        Me.lblTName = New System.Windows.Forms.Label()
        Me.ttEmployee = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcEmployee = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.lblEmp = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.utpcGeneral.SuspendLayout()
        Me.utpcOthers.SuspendLayout()
        Me.utpcProject.SuspendLayout()
        CType(Me.grdPMOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmpProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTask.SuspendLayout()
        CType(Me.grdEmpTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcAdhoc.SuspendLayout()
        CType(Me.grdAdProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcLeave.SuspendLayout()
        CType(Me.grdLeave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.epEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpsearch.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.utcEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcEmployee.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.chkIsActive)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshHoliday)
        Me.utpcGeneral.Controls.Add(Me.btnAddHoliday)
        Me.utpcGeneral.Controls.Add(Me.cboHldLst)
        Me.utpcGeneral.Controls.Add(Me.lblHldList)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.cboReportingManager)
        Me.utpcGeneral.Controls.Add(Me.txtEmpMobileNo)
        Me.utpcGeneral.Controls.Add(Me.lblReportingManager)
        Me.utpcGeneral.Controls.Add(Me.btnResfresh)
        Me.utpcGeneral.Controls.Add(Me.txtEmpEMail)
        Me.utpcGeneral.Controls.Add(Me.btnLReason)
        Me.utpcGeneral.Controls.Add(Me.txtEmpTelephoneNo)
        Me.utpcGeneral.Controls.Add(Me.txtRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtEmpAddress)
        Me.utpcGeneral.Controls.Add(Me.cboLeavingReason)
        Me.utpcGeneral.Controls.Add(Me.btnRefresh)
        Me.utpcGeneral.Controls.Add(Me.dtpLeaveDate)
        Me.utpcGeneral.Controls.Add(Me.txtEmpName)
        Me.utpcGeneral.Controls.Add(Me.dtpJoinDate)
        Me.utpcGeneral.Controls.Add(Me.btnEmployee)
        Me.utpcGeneral.Controls.Add(Me.lblRemarks)
        Me.utpcGeneral.Controls.Add(Me.lblEmail)
        Me.utpcGeneral.Controls.Add(Me.lblLeavingReason)
        Me.utpcGeneral.Controls.Add(Me.lblDesignation)
        Me.utpcGeneral.Controls.Add(Me.lblLeaveDate)
        Me.utpcGeneral.Controls.Add(Me.lblMobileNO)
        Me.utpcGeneral.Controls.Add(Me.lblJoinDate)
        Me.utpcGeneral.Controls.Add(Me.cboDesignation)
        Me.utpcGeneral.Controls.Add(Me.lblTelephoneNo)
        Me.utpcGeneral.Controls.Add(Me.lblAddress)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(862, 269)
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(23, 238)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(130, 25)
        Me.chkIsActive.TabIndex = 671
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'btnRefreshHoliday
        '
        Me.btnRefreshHoliday.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshHoliday.Location = New System.Drawing.Point(792, 217)
        Me.btnRefreshHoliday.Name = "btnRefreshHoliday"
        Me.btnRefreshHoliday.Size = New System.Drawing.Size(22, 22)
        Me.btnRefreshHoliday.TabIndex = 33
        Me.btnRefreshHoliday.Text = "R"
        Me.ttEmployee.SetToolTip(Me.btnRefreshHoliday, "Refresh Holiday List")
        Me.btnRefreshHoliday.UseVisualStyleBackColor = True
        '
        'btnAddHoliday
        '
        Me.btnAddHoliday.Location = New System.Drawing.Point(766, 217)
        Me.btnAddHoliday.Name = "btnAddHoliday"
        Me.btnAddHoliday.Size = New System.Drawing.Size(22, 22)
        Me.btnAddHoliday.TabIndex = 32
        Me.btnAddHoliday.Text = "+"
        Me.ttEmployee.SetToolTip(Me.btnAddHoliday, "Go to Holiday Master")
        Me.btnAddHoliday.UseVisualStyleBackColor = True
        '
        'cboHldLst
        '
        Me.cboHldLst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHldLst.FormattingEnabled = True
        Me.cboHldLst.Location = New System.Drawing.Point(550, 219)
        Me.cboHldLst.Name = "cboHldLst"
        Me.cboHldLst.Size = New System.Drawing.Size(193, 21)
        Me.cboHldLst.TabIndex = 30
        '
        'lblHldList
        '
        Me.lblHldList.AutoSize = True
        Me.lblHldList.Location = New System.Drawing.Point(448, 222)
        Me.lblHldList.Name = "lblHldList"
        Me.lblHldList.Size = New System.Drawing.Size(61, 13)
        Me.lblHldList.TabIndex = 31
        Me.lblHldList.Text = "Holiday List"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(21, 18)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name *"
        '
        'cboReportingManager
        '
        Me.cboReportingManager.FormattingEnabled = True
        Me.cboReportingManager.Location = New System.Drawing.Point(550, 20)
        Me.cboReportingManager.Name = "cboReportingManager"
        Me.cboReportingManager.Size = New System.Drawing.Size(193, 21)
        Me.cboReportingManager.TabIndex = 29
        '
        'txtEmpMobileNo
        '
        Me.txtEmpMobileNo.Location = New System.Drawing.Point(138, 160)
        Me.txtEmpMobileNo.MaxLength = 25
        Me.txtEmpMobileNo.Name = "txtEmpMobileNo"
        Me.txtEmpMobileNo.Size = New System.Drawing.Size(193, 21)
        Me.txtEmpMobileNo.TabIndex = 4
        '
        'lblReportingManager
        '
        Me.lblReportingManager.AutoSize = True
        Me.lblReportingManager.Location = New System.Drawing.Point(447, 23)
        Me.lblReportingManager.Name = "lblReportingManager"
        Me.lblReportingManager.Size = New System.Drawing.Size(99, 13)
        Me.lblReportingManager.TabIndex = 28
        Me.lblReportingManager.Text = "Reporting Manager"
        '
        'btnResfresh
        '
        Me.btnResfresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResfresh.Location = New System.Drawing.Point(792, 106)
        Me.btnResfresh.Name = "btnResfresh"
        Me.btnResfresh.Size = New System.Drawing.Size(22, 22)
        Me.btnResfresh.TabIndex = 27
        Me.btnResfresh.Text = "R"
        Me.ttEmployee.SetToolTip(Me.btnResfresh, "Refresh Leaving Reason List")
        Me.btnResfresh.UseVisualStyleBackColor = True
        '
        'txtEmpEMail
        '
        Me.txtEmpEMail.Location = New System.Drawing.Point(138, 187)
        Me.txtEmpEMail.MaxLength = 25
        Me.txtEmpEMail.Name = "txtEmpEMail"
        Me.txtEmpEMail.Size = New System.Drawing.Size(193, 21)
        Me.txtEmpEMail.TabIndex = 5
        '
        'btnLReason
        '
        Me.btnLReason.Location = New System.Drawing.Point(766, 106)
        Me.btnLReason.Name = "btnLReason"
        Me.btnLReason.Size = New System.Drawing.Size(22, 22)
        Me.btnLReason.TabIndex = 26
        Me.btnLReason.Text = "+"
        Me.ttEmployee.SetToolTip(Me.btnLReason, "Go to Parameter Master")
        Me.btnLReason.UseVisualStyleBackColor = True
        '
        'txtEmpTelephoneNo
        '
        Me.txtEmpTelephoneNo.Location = New System.Drawing.Point(138, 133)
        Me.txtEmpTelephoneNo.MaxLength = 25
        Me.txtEmpTelephoneNo.Name = "txtEmpTelephoneNo"
        Me.txtEmpTelephoneNo.Size = New System.Drawing.Size(193, 21)
        Me.txtEmpTelephoneNo.TabIndex = 3
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(550, 138)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(193, 75)
        Me.txtRemarks.TabIndex = 10
        '
        'txtEmpAddress
        '
        Me.txtEmpAddress.Location = New System.Drawing.Point(138, 43)
        Me.txtEmpAddress.MaxLength = 255
        Me.txtEmpAddress.Multiline = True
        Me.txtEmpAddress.Name = "txtEmpAddress"
        Me.txtEmpAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmpAddress.Size = New System.Drawing.Size(193, 84)
        Me.txtEmpAddress.TabIndex = 2
        '
        'cboLeavingReason
        '
        Me.cboLeavingReason.Enabled = False
        Me.cboLeavingReason.FormattingEnabled = True
        Me.cboLeavingReason.Location = New System.Drawing.Point(550, 108)
        Me.cboLeavingReason.Name = "cboLeavingReason"
        Me.cboLeavingReason.Size = New System.Drawing.Size(193, 21)
        Me.cboLeavingReason.TabIndex = 9
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(380, 213)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(22, 22)
        Me.btnRefresh.TabIndex = 25
        Me.btnRefresh.Text = "R"
        Me.ttEmployee.SetToolTip(Me.btnRefresh, "Refresh Designation List")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'dtpLeaveDate
        '
        Me.dtpLeaveDate.Checked = False
        Me.dtpLeaveDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLeaveDate.Location = New System.Drawing.Point(550, 76)
        Me.dtpLeaveDate.Name = "dtpLeaveDate"
        Me.dtpLeaveDate.ShowCheckBox = True
        Me.dtpLeaveDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpLeaveDate.TabIndex = 8
        '
        'txtEmpName
        '
        Me.txtEmpName.Location = New System.Drawing.Point(138, 15)
        Me.txtEmpName.MaxLength = 50
        Me.txtEmpName.Name = "txtEmpName"
        Me.txtEmpName.Size = New System.Drawing.Size(193, 21)
        Me.txtEmpName.TabIndex = 1
        '
        'dtpJoinDate
        '
        Me.dtpJoinDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpJoinDate.Location = New System.Drawing.Point(550, 46)
        Me.dtpJoinDate.Name = "dtpJoinDate"
        Me.dtpJoinDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpJoinDate.TabIndex = 7
        '
        'btnEmployee
        '
        Me.btnEmployee.Location = New System.Drawing.Point(354, 213)
        Me.btnEmployee.Name = "btnEmployee"
        Me.btnEmployee.Size = New System.Drawing.Size(22, 22)
        Me.btnEmployee.TabIndex = 24
        Me.btnEmployee.Text = "+"
        Me.ttEmployee.SetToolTip(Me.btnEmployee, "Go to Parameter Master")
        Me.btnEmployee.UseVisualStyleBackColor = True
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(448, 141)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(35, 13)
        Me.lblRemarks.TabIndex = 13
        Me.lblRemarks.Text = "Notes"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(21, 190)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblEmail.TabIndex = 4
        Me.lblEmail.Text = "Email ID"
        '
        'lblLeavingReason
        '
        Me.lblLeavingReason.AutoSize = True
        Me.lblLeavingReason.Location = New System.Drawing.Point(448, 111)
        Me.lblLeavingReason.Name = "lblLeavingReason"
        Me.lblLeavingReason.Size = New System.Drawing.Size(83, 13)
        Me.lblLeavingReason.TabIndex = 12
        Me.lblLeavingReason.Text = "Leaving Reason"
        '
        'lblDesignation
        '
        Me.lblDesignation.AutoSize = True
        Me.lblDesignation.Location = New System.Drawing.Point(21, 218)
        Me.lblDesignation.Name = "lblDesignation"
        Me.lblDesignation.Size = New System.Drawing.Size(63, 13)
        Me.lblDesignation.TabIndex = 19
        Me.lblDesignation.Text = "Designation"
        '
        'lblLeaveDate
        '
        Me.lblLeaveDate.AutoSize = True
        Me.lblLeaveDate.Location = New System.Drawing.Point(448, 80)
        Me.lblLeaveDate.Name = "lblLeaveDate"
        Me.lblLeaveDate.Size = New System.Drawing.Size(70, 13)
        Me.lblLeaveDate.TabIndex = 11
        Me.lblLeaveDate.Text = "Leaving Date"
        '
        'lblMobileNO
        '
        Me.lblMobileNO.AutoSize = True
        Me.lblMobileNO.Location = New System.Drawing.Point(21, 163)
        Me.lblMobileNO.Name = "lblMobileNO"
        Me.lblMobileNO.Size = New System.Drawing.Size(57, 13)
        Me.lblMobileNO.TabIndex = 3
        Me.lblMobileNO.Text = "Mobile No."
        '
        'lblJoinDate
        '
        Me.lblJoinDate.AutoSize = True
        Me.lblJoinDate.Location = New System.Drawing.Point(448, 50)
        Me.lblJoinDate.Name = "lblJoinDate"
        Me.lblJoinDate.Size = New System.Drawing.Size(66, 13)
        Me.lblJoinDate.TabIndex = 10
        Me.lblJoinDate.Text = "Joining Date"
        '
        'cboDesignation
        '
        Me.cboDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesignation.FormattingEnabled = True
        Me.cboDesignation.Location = New System.Drawing.Point(138, 214)
        Me.cboDesignation.Name = "cboDesignation"
        Me.cboDesignation.Size = New System.Drawing.Size(193, 21)
        Me.cboDesignation.TabIndex = 6
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.AutoSize = True
        Me.lblTelephoneNo.Location = New System.Drawing.Point(21, 136)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(93, 13)
        Me.lblTelephoneNo.TabIndex = 2
        Me.lblTelephoneNo.Text = "Telephone No (s)."
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(21, 46)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 1
        Me.lblAddress.Text = "Address"
        '
        'utpcOthers
        '
        Me.utpcOthers.Controls.Add(Me.lblAdditional)
        Me.utpcOthers.Controls.Add(Me.lblOTCPH)
        Me.utpcOthers.Controls.Add(Me.txtOTCPH)
        Me.utpcOthers.Controls.Add(Me.txtBDED)
        Me.utpcOthers.Controls.Add(Me.lblLOB)
        Me.utpcOthers.Controls.Add(Me.lblBDED)
        Me.utpcOthers.Controls.Add(Me.lblCost)
        Me.utpcOthers.Controls.Add(Me.txtBaseHrs)
        Me.utpcOthers.Controls.Add(Me.lblLOC)
        Me.utpcOthers.Controls.Add(Me.lblBasehrs)
        Me.utpcOthers.Controls.Add(Me.lblCC)
        Me.utpcOthers.Controls.Add(Me.txtCC)
        Me.utpcOthers.Controls.Add(Me.txtCost)
        Me.utpcOthers.Controls.Add(Me.txtLOC)
        Me.utpcOthers.Controls.Add(Me.txtLOB)
        Me.utpcOthers.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcOthers.Name = "utpcOthers"
        Me.utpcOthers.Size = New System.Drawing.Size(862, 269)
        '
        'lblAdditional
        '
        Me.lblAdditional.AutoSize = True
        Me.lblAdditional.ForeColor = System.Drawing.Color.Gray
        Me.lblAdditional.Location = New System.Drawing.Point(288, 166)
        Me.lblAdditional.Name = "lblAdditional"
        Me.lblAdditional.Size = New System.Drawing.Size(71, 13)
        Me.lblAdditional.TabIndex = 665
        Me.lblAdditional.Text = "(* Additional)"
        '
        'lblOTCPH
        '
        Me.lblOTCPH.AutoSize = True
        Me.lblOTCPH.BackColor = System.Drawing.Color.Transparent
        Me.lblOTCPH.Location = New System.Drawing.Point(22, 166)
        Me.lblOTCPH.Name = "lblOTCPH"
        Me.lblOTCPH.Size = New System.Drawing.Size(91, 13)
        Me.lblOTCPH.TabIndex = 14
        Me.lblOTCPH.Text = "OT Cost Per Hour"
        '
        'txtOTCPH
        '
        Me.txtOTCPH.Location = New System.Drawing.Point(138, 163)
        Me.txtOTCPH.MaxLength = 10
        Me.txtOTCPH.Name = "txtOTCPH"
        Me.txtOTCPH.Size = New System.Drawing.Size(144, 21)
        Me.txtOTCPH.TabIndex = 15
        Me.ttEmployee.SetToolTip(Me.txtOTCPH, "Calculation for OT Hours will be cost per hour + OT cost per hour")
        '
        'txtBDED
        '
        Me.txtBDED.Location = New System.Drawing.Point(138, 192)
        Me.txtBDED.MaxLength = 5
        Me.txtBDED.Name = "txtBDED"
        Me.txtBDED.Size = New System.Drawing.Size(144, 21)
        Me.txtBDED.TabIndex = 13
        '
        'lblLOB
        '
        Me.lblLOB.AutoSize = True
        Me.lblLOB.BackColor = System.Drawing.Color.Transparent
        Me.lblLOB.Location = New System.Drawing.Point(22, 21)
        Me.lblLOB.Name = "lblLOB"
        Me.lblLOB.Size = New System.Drawing.Size(26, 13)
        Me.lblLOB.TabIndex = 2
        Me.lblLOB.Text = "LOB"
        '
        'lblBDED
        '
        Me.lblBDED.AutoSize = True
        Me.lblBDED.BackColor = System.Drawing.Color.Transparent
        Me.lblBDED.Location = New System.Drawing.Point(21, 195)
        Me.lblBDED.Name = "lblBDED"
        Me.lblBDED.Size = New System.Drawing.Size(111, 13)
        Me.lblBDED.TabIndex = 12
        Me.lblBDED.Text = "Back Date Entry Days"
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.BackColor = System.Drawing.Color.Transparent
        Me.lblCost.Location = New System.Drawing.Point(22, 137)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(74, 13)
        Me.lblCost.TabIndex = 0
        Me.lblCost.Text = "Cost Per Hour"
        '
        'txtBaseHrs
        '
        Me.txtBaseHrs.Location = New System.Drawing.Point(138, 105)
        Me.txtBaseHrs.MaxLength = 10
        Me.txtBaseHrs.Name = "txtBaseHrs"
        Me.txtBaseHrs.Size = New System.Drawing.Size(144, 21)
        Me.txtBaseHrs.TabIndex = 11
        Me.txtBaseHrs.Text = "24"
        '
        'lblLOC
        '
        Me.lblLOC.AutoSize = True
        Me.lblLOC.BackColor = System.Drawing.Color.Transparent
        Me.lblLOC.Location = New System.Drawing.Point(22, 50)
        Me.lblLOC.Name = "lblLOC"
        Me.lblLOC.Size = New System.Drawing.Size(27, 13)
        Me.lblLOC.TabIndex = 3
        Me.lblLOC.Text = "LOC"
        '
        'lblBasehrs
        '
        Me.lblBasehrs.AutoSize = True
        Me.lblBasehrs.BackColor = System.Drawing.Color.Transparent
        Me.lblBasehrs.Location = New System.Drawing.Point(22, 108)
        Me.lblBasehrs.Name = "lblBasehrs"
        Me.lblBasehrs.Size = New System.Drawing.Size(77, 13)
        Me.lblBasehrs.TabIndex = 10
        Me.lblBasehrs.Text = "Baseline Hours"
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Transparent
        Me.lblCC.Location = New System.Drawing.Point(22, 79)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(21, 13)
        Me.lblCC.TabIndex = 4
        Me.lblCC.Text = "CC"
        '
        'txtCC
        '
        Me.txtCC.Location = New System.Drawing.Point(138, 76)
        Me.txtCC.MaxLength = 25
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(144, 21)
        Me.txtCC.TabIndex = 9
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(138, 134)
        Me.txtCost.MaxLength = 10
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(144, 21)
        Me.txtCost.TabIndex = 5
        '
        'txtLOC
        '
        Me.txtLOC.Location = New System.Drawing.Point(138, 47)
        Me.txtLOC.MaxLength = 25
        Me.txtLOC.Name = "txtLOC"
        Me.txtLOC.Size = New System.Drawing.Size(144, 21)
        Me.txtLOC.TabIndex = 8
        '
        'txtLOB
        '
        Me.txtLOB.Location = New System.Drawing.Point(138, 18)
        Me.txtLOB.MaxLength = 25
        Me.txtLOB.Name = "txtLOB"
        Me.txtLOB.Size = New System.Drawing.Size(144, 21)
        Me.txtLOB.TabIndex = 7
        '
        'utpcProject
        '
        Me.utpcProject.Controls.Add(Me.lblPMOf)
        Me.utpcProject.Controls.Add(Me.grdPMOf)
        Me.utpcProject.Controls.Add(Me.btnEmpProDelete)
        Me.utpcProject.Controls.Add(Me.btnEmpProAdd)
        Me.utpcProject.Controls.Add(Me.lblProjectList)
        Me.utpcProject.Controls.Add(Me.grdEmpProject)
        Me.utpcProject.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcProject.Name = "utpcProject"
        Me.utpcProject.Size = New System.Drawing.Size(862, 269)
        '
        'lblPMOf
        '
        Me.lblPMOf.BackColor = System.Drawing.Color.Transparent
        Me.lblPMOf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMOf.Location = New System.Drawing.Point(387, 15)
        Me.lblPMOf.Name = "lblPMOf"
        Me.lblPMOf.Size = New System.Drawing.Size(223, 19)
        Me.lblPMOf.TabIndex = 625
        Me.lblPMOf.Text = "Project Manager of"
        '
        'grdPMOf
        '
        Me.grdPMOf.AllowUserToAddRows = False
        Me.grdPMOf.AllowUserToDeleteRows = False
        Me.grdPMOf.AllowUserToOrderColumns = True
        Me.grdPMOf.AllowUserToResizeRows = False
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPMOf.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdPMOf.BackgroundColor = System.Drawing.Color.White
        Me.grdPMOf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPMOf.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdPMOf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPMOf.EnableHeadersVisualStyles = False
        Me.grdPMOf.GridColor = System.Drawing.Color.Gray
        Me.grdPMOf.Location = New System.Drawing.Point(390, 37)
        Me.grdPMOf.MultiSelect = False
        Me.grdPMOf.Name = "grdPMOf"
        Me.grdPMOf.ReadOnly = True
        Me.grdPMOf.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPMOf.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdPMOf.RowTemplate.Height = 18
        Me.grdPMOf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPMOf.Size = New System.Drawing.Size(232, 214)
        Me.grdPMOf.TabIndex = 624
        Me.grdPMOf.TabStop = False
        '
        'btnEmpProDelete
        '
        Me.btnEmpProDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmpProDelete.FlatAppearance.BorderSize = 0
        Me.btnEmpProDelete.Location = New System.Drawing.Point(265, 66)
        Me.btnEmpProDelete.Name = "btnEmpProDelete"
        Me.btnEmpProDelete.Size = New System.Drawing.Size(63, 23)
        Me.btnEmpProDelete.TabIndex = 623
        Me.btnEmpProDelete.Text = "Delete"
        Me.ttEmployee.SetToolTip(Me.btnEmpProDelete, "Delete Project")
        Me.btnEmpProDelete.UseVisualStyleBackColor = True
        '
        'btnEmpProAdd
        '
        Me.btnEmpProAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmpProAdd.FlatAppearance.BorderSize = 0
        Me.btnEmpProAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmpProAdd.ForeColor = System.Drawing.Color.Black
        Me.btnEmpProAdd.Location = New System.Drawing.Point(265, 37)
        Me.btnEmpProAdd.Name = "btnEmpProAdd"
        Me.btnEmpProAdd.Size = New System.Drawing.Size(63, 23)
        Me.btnEmpProAdd.TabIndex = 622
        Me.btnEmpProAdd.Text = "Add"
        Me.ttEmployee.SetToolTip(Me.btnEmpProAdd, "Add Project")
        Me.btnEmpProAdd.UseVisualStyleBackColor = True
        '
        'lblProjectList
        '
        Me.lblProjectList.BackColor = System.Drawing.Color.Transparent
        Me.lblProjectList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectList.Location = New System.Drawing.Point(15, 15)
        Me.lblProjectList.Name = "lblProjectList"
        Me.lblProjectList.Size = New System.Drawing.Size(223, 19)
        Me.lblProjectList.TabIndex = 14
        Me.lblProjectList.Text = "Project List"
        '
        'grdEmpProject
        '
        Me.grdEmpProject.AllowUserToAddRows = False
        Me.grdEmpProject.AllowUserToDeleteRows = False
        Me.grdEmpProject.AllowUserToOrderColumns = True
        Me.grdEmpProject.AllowUserToResizeRows = False
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmpProject.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.grdEmpProject.BackgroundColor = System.Drawing.Color.White
        Me.grdEmpProject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEmpProject.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdEmpProject.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmpProject.EnableHeadersVisualStyles = False
        Me.grdEmpProject.GridColor = System.Drawing.Color.Gray
        Me.grdEmpProject.Location = New System.Drawing.Point(18, 37)
        Me.grdEmpProject.MultiSelect = False
        Me.grdEmpProject.Name = "grdEmpProject"
        Me.grdEmpProject.ReadOnly = True
        Me.grdEmpProject.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmpProject.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdEmpProject.RowTemplate.Height = 18
        Me.grdEmpProject.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmpProject.Size = New System.Drawing.Size(232, 214)
        Me.grdEmpProject.TabIndex = 0
        Me.grdEmpProject.TabStop = False
        '
        'utpcTask
        '
        Me.utpcTask.Controls.Add(Me.btnEmpTkDelete)
        Me.utpcTask.Controls.Add(Me.btnEmpTkAdd)
        Me.utpcTask.Controls.Add(Me.lblTaskList)
        Me.utpcTask.Controls.Add(Me.grdEmpTask)
        Me.utpcTask.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTask.Name = "utpcTask"
        Me.utpcTask.Size = New System.Drawing.Size(862, 269)
        '
        'btnEmpTkDelete
        '
        Me.btnEmpTkDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmpTkDelete.FlatAppearance.BorderSize = 0
        Me.btnEmpTkDelete.Location = New System.Drawing.Point(265, 66)
        Me.btnEmpTkDelete.Name = "btnEmpTkDelete"
        Me.btnEmpTkDelete.Size = New System.Drawing.Size(63, 23)
        Me.btnEmpTkDelete.TabIndex = 625
        Me.btnEmpTkDelete.Text = "Delete"
        Me.ttEmployee.SetToolTip(Me.btnEmpTkDelete, "Delete Task")
        Me.btnEmpTkDelete.UseVisualStyleBackColor = True
        '
        'btnEmpTkAdd
        '
        Me.btnEmpTkAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmpTkAdd.FlatAppearance.BorderSize = 0
        Me.btnEmpTkAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmpTkAdd.Location = New System.Drawing.Point(265, 37)
        Me.btnEmpTkAdd.Name = "btnEmpTkAdd"
        Me.btnEmpTkAdd.Size = New System.Drawing.Size(63, 23)
        Me.btnEmpTkAdd.TabIndex = 624
        Me.btnEmpTkAdd.Text = "Add"
        Me.ttEmployee.SetToolTip(Me.btnEmpTkAdd, "Add Task")
        Me.btnEmpTkAdd.UseVisualStyleBackColor = True
        '
        'lblTaskList
        '
        Me.lblTaskList.BackColor = System.Drawing.Color.Transparent
        Me.lblTaskList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskList.Location = New System.Drawing.Point(15, 15)
        Me.lblTaskList.Name = "lblTaskList"
        Me.lblTaskList.Size = New System.Drawing.Size(235, 19)
        Me.lblTaskList.TabIndex = 15
        Me.lblTaskList.Text = "Task List"
        '
        'grdEmpTask
        '
        Me.grdEmpTask.AllowUserToAddRows = False
        Me.grdEmpTask.AllowUserToDeleteRows = False
        Me.grdEmpTask.AllowUserToOrderColumns = True
        Me.grdEmpTask.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmpTask.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdEmpTask.BackgroundColor = System.Drawing.Color.White
        Me.grdEmpTask.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEmpTask.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdEmpTask.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmpTask.EnableHeadersVisualStyles = False
        Me.grdEmpTask.GridColor = System.Drawing.Color.Gray
        Me.grdEmpTask.Location = New System.Drawing.Point(18, 37)
        Me.grdEmpTask.MultiSelect = False
        Me.grdEmpTask.Name = "grdEmpTask"
        Me.grdEmpTask.ReadOnly = True
        Me.grdEmpTask.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmpTask.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdEmpTask.RowTemplate.Height = 18
        Me.grdEmpTask.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmpTask.Size = New System.Drawing.Size(232, 214)
        Me.grdEmpTask.TabIndex = 0
        Me.grdEmpTask.TabStop = False
        '
        'utpcAdhoc
        '
        Me.utpcAdhoc.Controls.Add(Me.lblAdhEmp)
        Me.utpcAdhoc.Controls.Add(Me.lblAdhPro)
        Me.utpcAdhoc.Controls.Add(Me.btnAdEmpDelete)
        Me.utpcAdhoc.Controls.Add(Me.btnAdProDelete)
        Me.utpcAdhoc.Controls.Add(Me.btnAdEmpAdd)
        Me.utpcAdhoc.Controls.Add(Me.grdAdProject)
        Me.utpcAdhoc.Controls.Add(Me.grdAEmployee)
        Me.utpcAdhoc.Controls.Add(Me.btnAdProAdd)
        Me.utpcAdhoc.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcAdhoc.Name = "utpcAdhoc"
        Me.utpcAdhoc.Size = New System.Drawing.Size(862, 269)
        '
        'lblAdhEmp
        '
        Me.lblAdhEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblAdhEmp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhEmp.Location = New System.Drawing.Point(387, 15)
        Me.lblAdhEmp.Name = "lblAdhEmp"
        Me.lblAdhEmp.Size = New System.Drawing.Size(235, 19)
        Me.lblAdhEmp.TabIndex = 631
        Me.lblAdhEmp.Text = "Adhoc Employee"
        '
        'lblAdhPro
        '
        Me.lblAdhPro.BackColor = System.Drawing.Color.Transparent
        Me.lblAdhPro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhPro.Location = New System.Drawing.Point(15, 15)
        Me.lblAdhPro.Name = "lblAdhPro"
        Me.lblAdhPro.Size = New System.Drawing.Size(235, 19)
        Me.lblAdhPro.TabIndex = 630
        Me.lblAdhPro.Text = "Adhoc Project"
        '
        'btnAdEmpDelete
        '
        Me.btnAdEmpDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdEmpDelete.FlatAppearance.BorderSize = 0
        Me.btnAdEmpDelete.Location = New System.Drawing.Point(631, 66)
        Me.btnAdEmpDelete.Name = "btnAdEmpDelete"
        Me.btnAdEmpDelete.Size = New System.Drawing.Size(63, 23)
        Me.btnAdEmpDelete.TabIndex = 629
        Me.btnAdEmpDelete.Text = "Delete"
        Me.ttEmployee.SetToolTip(Me.btnAdEmpDelete, "Delete Adhoc Employee")
        Me.btnAdEmpDelete.UseVisualStyleBackColor = True
        '
        'btnAdProDelete
        '
        Me.btnAdProDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdProDelete.FlatAppearance.BorderSize = 0
        Me.btnAdProDelete.Location = New System.Drawing.Point(265, 66)
        Me.btnAdProDelete.Name = "btnAdProDelete"
        Me.btnAdProDelete.Size = New System.Drawing.Size(63, 23)
        Me.btnAdProDelete.TabIndex = 627
        Me.btnAdProDelete.Text = "Delete"
        Me.ttEmployee.SetToolTip(Me.btnAdProDelete, "Delete Adhoc Project")
        Me.btnAdProDelete.UseVisualStyleBackColor = True
        '
        'btnAdEmpAdd
        '
        Me.btnAdEmpAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdEmpAdd.FlatAppearance.BorderSize = 0
        Me.btnAdEmpAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdEmpAdd.Location = New System.Drawing.Point(631, 37)
        Me.btnAdEmpAdd.Name = "btnAdEmpAdd"
        Me.btnAdEmpAdd.Size = New System.Drawing.Size(63, 23)
        Me.btnAdEmpAdd.TabIndex = 628
        Me.btnAdEmpAdd.Text = "Add"
        Me.ttEmployee.SetToolTip(Me.btnAdEmpAdd, "Add Adhoc Employee")
        Me.btnAdEmpAdd.UseVisualStyleBackColor = True
        '
        'grdAdProject
        '
        Me.grdAdProject.AllowUserToAddRows = False
        Me.grdAdProject.AllowUserToDeleteRows = False
        Me.grdAdProject.AllowUserToOrderColumns = True
        Me.grdAdProject.AllowUserToResizeRows = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAdProject.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAdProject.BackgroundColor = System.Drawing.Color.White
        Me.grdAdProject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAdProject.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAdProject.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAdProject.EnableHeadersVisualStyles = False
        Me.grdAdProject.GridColor = System.Drawing.Color.Gray
        Me.grdAdProject.Location = New System.Drawing.Point(18, 37)
        Me.grdAdProject.MultiSelect = False
        Me.grdAdProject.Name = "grdAdProject"
        Me.grdAdProject.ReadOnly = True
        Me.grdAdProject.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAdProject.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdAdProject.RowTemplate.Height = 18
        Me.grdAdProject.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAdProject.Size = New System.Drawing.Size(232, 214)
        Me.grdAdProject.TabIndex = 0
        Me.grdAdProject.TabStop = False
        '
        'grdAEmployee
        '
        Me.grdAEmployee.AllowUserToAddRows = False
        Me.grdAEmployee.AllowUserToDeleteRows = False
        Me.grdAEmployee.AllowUserToOrderColumns = True
        Me.grdAEmployee.AllowUserToResizeRows = False
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAEmployee.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdAEmployee.BackgroundColor = System.Drawing.Color.White
        Me.grdAEmployee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAEmployee.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdAEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAEmployee.EnableHeadersVisualStyles = False
        Me.grdAEmployee.GridColor = System.Drawing.Color.Gray
        Me.grdAEmployee.Location = New System.Drawing.Point(390, 37)
        Me.grdAEmployee.MultiSelect = False
        Me.grdAEmployee.Name = "grdAEmployee"
        Me.grdAEmployee.ReadOnly = True
        Me.grdAEmployee.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAEmployee.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdAEmployee.RowTemplate.Height = 18
        Me.grdAEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAEmployee.Size = New System.Drawing.Size(232, 214)
        Me.grdAEmployee.TabIndex = 0
        Me.grdAEmployee.TabStop = False
        '
        'btnAdProAdd
        '
        Me.btnAdProAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdProAdd.FlatAppearance.BorderSize = 0
        Me.btnAdProAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdProAdd.Location = New System.Drawing.Point(265, 37)
        Me.btnAdProAdd.Name = "btnAdProAdd"
        Me.btnAdProAdd.Size = New System.Drawing.Size(63, 23)
        Me.btnAdProAdd.TabIndex = 626
        Me.btnAdProAdd.Text = "Add"
        Me.ttEmployee.SetToolTip(Me.btnAdProAdd, "Add Adhoc Project")
        Me.btnAdProAdd.UseVisualStyleBackColor = True
        '
        'utpcLeave
        '
        Me.utpcLeave.Controls.Add(Me.btnLeaveEdit)
        Me.utpcLeave.Controls.Add(Me.btnLeaveDelete)
        Me.utpcLeave.Controls.Add(Me.btnLeaveAdd)
        Me.utpcLeave.Controls.Add(Me.grdLeave)
        Me.utpcLeave.Controls.Add(Me.dtpEffectiveDate)
        Me.utpcLeave.Controls.Add(Me.lblEffectiveDate)
        Me.utpcLeave.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcLeave.Name = "utpcLeave"
        Me.utpcLeave.Size = New System.Drawing.Size(862, 269)
        '
        'btnLeaveEdit
        '
        Me.btnLeaveEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeaveEdit.FlatAppearance.BorderSize = 0
        Me.btnLeaveEdit.ForeColor = System.Drawing.Color.Black
        Me.btnLeaveEdit.Location = New System.Drawing.Point(338, 83)
        Me.btnLeaveEdit.Name = "btnLeaveEdit"
        Me.btnLeaveEdit.Size = New System.Drawing.Size(63, 23)
        Me.btnLeaveEdit.TabIndex = 626
        Me.btnLeaveEdit.Text = "Edit"
        Me.ttEmployee.SetToolTip(Me.btnLeaveEdit, "Edit Leave")
        Me.btnLeaveEdit.UseVisualStyleBackColor = True
        '
        'btnLeaveDelete
        '
        Me.btnLeaveDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeaveDelete.FlatAppearance.BorderSize = 0
        Me.btnLeaveDelete.Location = New System.Drawing.Point(338, 112)
        Me.btnLeaveDelete.Name = "btnLeaveDelete"
        Me.btnLeaveDelete.Size = New System.Drawing.Size(63, 23)
        Me.btnLeaveDelete.TabIndex = 625
        Me.btnLeaveDelete.Text = "Delete"
        Me.ttEmployee.SetToolTip(Me.btnLeaveDelete, "Delete Leave")
        Me.btnLeaveDelete.UseVisualStyleBackColor = True
        '
        'btnLeaveAdd
        '
        Me.btnLeaveAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeaveAdd.FlatAppearance.BorderSize = 0
        Me.btnLeaveAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeaveAdd.Location = New System.Drawing.Point(338, 54)
        Me.btnLeaveAdd.Name = "btnLeaveAdd"
        Me.btnLeaveAdd.Size = New System.Drawing.Size(63, 23)
        Me.btnLeaveAdd.TabIndex = 624
        Me.btnLeaveAdd.Text = "Add"
        Me.ttEmployee.SetToolTip(Me.btnLeaveAdd, "Add Leave")
        Me.btnLeaveAdd.UseVisualStyleBackColor = True
        '
        'grdLeave
        '
        Me.grdLeave.AllowUserToAddRows = False
        Me.grdLeave.AllowUserToDeleteRows = False
        Me.grdLeave.AllowUserToOrderColumns = True
        Me.grdLeave.AllowUserToResizeRows = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeave.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdLeave.BackgroundColor = System.Drawing.Color.White
        Me.grdLeave.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLeave.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdLeave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLeave.EnableHeadersVisualStyles = False
        Me.grdLeave.GridColor = System.Drawing.Color.Gray
        Me.grdLeave.Location = New System.Drawing.Point(25, 54)
        Me.grdLeave.MultiSelect = False
        Me.grdLeave.Name = "grdLeave"
        Me.grdLeave.ReadOnly = True
        Me.grdLeave.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeave.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdLeave.RowTemplate.Height = 18
        Me.grdLeave.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeave.Size = New System.Drawing.Size(307, 144)
        Me.grdLeave.TabIndex = 9
        Me.grdLeave.TabStop = False
        '
        'dtpEffectiveDate
        '
        Me.dtpEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEffectiveDate.Location = New System.Drawing.Point(115, 17)
        Me.dtpEffectiveDate.Name = "dtpEffectiveDate"
        Me.dtpEffectiveDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpEffectiveDate.TabIndex = 8
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.AutoSize = True
        Me.lblEffectiveDate.ForeColor = System.Drawing.Color.Black
        Me.lblEffectiveDate.Location = New System.Drawing.Point(22, 21)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(76, 13)
        Me.lblEffectiveDate.TabIndex = 0
        Me.lblEffectiveDate.Text = "Effective Date"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.btnRefreshPro)
        Me.UltraTabPageControl1.Controls.Add(Me.btnProfile)
        Me.UltraTabPageControl1.Controls.Add(Me.lblLoginID)
        Me.UltraTabPageControl1.Controls.Add(Me.cboProfile)
        Me.UltraTabPageControl1.Controls.Add(Me.lblPassword)
        Me.UltraTabPageControl1.Controls.Add(Me.lblProfile)
        Me.UltraTabPageControl1.Controls.Add(Me.txtPassword)
        Me.UltraTabPageControl1.Controls.Add(Me.txtLogin)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(862, 269)
        '
        'btnRefreshPro
        '
        Me.btnRefreshPro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshPro.Location = New System.Drawing.Point(337, 74)
        Me.btnRefreshPro.Name = "btnRefreshPro"
        Me.btnRefreshPro.Size = New System.Drawing.Size(22, 22)
        Me.btnRefreshPro.TabIndex = 27
        Me.btnRefreshPro.Text = "R"
        Me.ttEmployee.SetToolTip(Me.btnRefreshPro, "Refresh Profile List")
        Me.btnRefreshPro.UseVisualStyleBackColor = True
        '
        'btnProfile
        '
        Me.btnProfile.Location = New System.Drawing.Point(311, 74)
        Me.btnProfile.Name = "btnProfile"
        Me.btnProfile.Size = New System.Drawing.Size(22, 22)
        Me.btnProfile.TabIndex = 26
        Me.btnProfile.Text = "+"
        Me.ttEmployee.SetToolTip(Me.btnProfile, "Go to Profile Rights")
        Me.btnProfile.UseVisualStyleBackColor = True
        '
        'lblLoginID
        '
        Me.lblLoginID.AutoSize = True
        Me.lblLoginID.Location = New System.Drawing.Point(22, 21)
        Me.lblLoginID.Name = "lblLoginID"
        Me.lblLoginID.Size = New System.Drawing.Size(55, 13)
        Me.lblLoginID.TabIndex = 1
        Me.lblLoginID.Text = "Login ID *"
        '
        'cboProfile
        '
        Me.cboProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProfile.FormattingEnabled = True
        Me.cboProfile.Location = New System.Drawing.Point(98, 76)
        Me.cboProfile.Name = "cboProfile"
        Me.cboProfile.Size = New System.Drawing.Size(193, 21)
        Me.cboProfile.TabIndex = 13
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(22, 50)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(62, 13)
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "Password *"
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.Location = New System.Drawing.Point(22, 79)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(46, 13)
        Me.lblProfile.TabIndex = 3
        Me.lblProfile.Text = "Profile *"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(98, 47)
        Me.txtPassword.MaxLength = 10
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(193, 21)
        Me.txtPassword.TabIndex = 12
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(98, 18)
        Me.txtLogin.MaxLength = 10
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(193, 21)
        Me.txtLogin.TabIndex = 11
        '
        'grdEmployee
        '
        Me.grdEmployee.AllowUserToAddRows = False
        Me.grdEmployee.AllowUserToDeleteRows = False
        Me.grdEmployee.AllowUserToOrderColumns = True
        Me.grdEmployee.AllowUserToResizeRows = False
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmployee.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.grdEmployee.BackgroundColor = System.Drawing.Color.White
        Me.grdEmployee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEmployee.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEmployee.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEmployee.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmployee.EnableHeadersVisualStyles = False
        Me.grdEmployee.GridColor = System.Drawing.Color.Gray
        Me.grdEmployee.Location = New System.Drawing.Point(44, 111)
        Me.grdEmployee.MultiSelect = False
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.ReadOnly = True
        Me.grdEmployee.RowHeadersVisible = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmployee.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdEmployee.RowTemplate.Height = 18
        Me.grdEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployee.Size = New System.Drawing.Size(571, 208)
        Me.grdEmployee.TabIndex = 0
        Me.grdEmployee.TabStop = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnDelete, Me.tssDelete, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1022, 36)
        Me.TlStrip.TabIndex = 12
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.trash_bin
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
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
        'epEmployee
        '
        Me.epEmployee.ContainerControl = Me
        '
        'grpsearch
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.grpsearch.Appearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.White
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.grpsearch.ContentAreaAppearance = Appearance28
        Me.grpsearch.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.grpsearch.Expanded = False
        Me.grpsearch.ExpandedSize = New System.Drawing.Size(320, 155)
        Me.grpsearch.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.grpsearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.grpsearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Me.grpsearch.ForeColor = System.Drawing.Color.Black
        Appearance30.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance30.BorderColor = System.Drawing.Color.DarkGray
        Appearance30.ForeColor = System.Drawing.Color.Black
        Me.grpsearch.HeaderAppearance = Appearance30
        Me.grpsearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.grpsearch.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.Color.DarkGray
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.grpsearch.HeaderCollapsedAppearance = Appearance29
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance26.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance26.BorderColor = System.Drawing.Color.DarkGray
        Appearance26.FontData.BoldAsString = "False"
        Appearance26.ForeColor = System.Drawing.Color.White
        Me.grpsearch.HeaderExpandedAppearance = Appearance26
        Appearance22.ForeColor = System.Drawing.Color.Gainsboro
        Me.grpsearch.HeaderHotTrackingAppearance = Appearance22
        Me.grpsearch.Location = New System.Drawing.Point(625, 111)
        Me.grpsearch.Name = "grpsearch"
        Me.grpsearch.Size = New System.Drawing.Size(320, 28)
        Me.grpsearch.TabIndex = 22
        Me.grpsearch.Text = "Search"
        Me.grpsearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSRM)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSDesignation)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSRM)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSDesignation)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtEName_Search)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblTName)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(281, 118)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'cboSRM
        '
        Me.cboSRM.FormattingEnabled = True
        Me.cboSRM.Location = New System.Drawing.Point(113, 66)
        Me.cboSRM.Name = "cboSRM"
        Me.cboSRM.Size = New System.Drawing.Size(185, 21)
        Me.cboSRM.TabIndex = 31
        '
        'cboSDesignation
        '
        Me.cboSDesignation.FormattingEnabled = True
        Me.cboSDesignation.Location = New System.Drawing.Point(113, 39)
        Me.cboSDesignation.Name = "cboSDesignation"
        Me.cboSDesignation.Size = New System.Drawing.Size(185, 21)
        Me.cboSDesignation.TabIndex = 30
        '
        'lblSRM
        '
        Me.lblSRM.AutoSize = True
        Me.lblSRM.BackColor = System.Drawing.Color.Transparent
        Me.lblSRM.Location = New System.Drawing.Point(8, 69)
        Me.lblSRM.Name = "lblSRM"
        Me.lblSRM.Size = New System.Drawing.Size(99, 13)
        Me.lblSRM.TabIndex = 7
        Me.lblSRM.Text = "Reporting Manager"
        '
        'lblSDesignation
        '
        Me.lblSDesignation.AutoSize = True
        Me.lblSDesignation.BackColor = System.Drawing.Color.Transparent
        Me.lblSDesignation.Location = New System.Drawing.Point(8, 42)
        Me.lblSDesignation.Name = "lblSDesignation"
        Me.lblSDesignation.Size = New System.Drawing.Size(63, 13)
        Me.lblSDesignation.TabIndex = 6
        Me.lblSDesignation.Text = "Designation"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(223, 98)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 5
        Me.btnShowAll.Text = "Show All "
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(113, 98)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtEName_Search
        '
        Me.txtEName_Search.Location = New System.Drawing.Point(113, 12)
        Me.txtEName_Search.Name = "txtEName_Search"
        Me.txtEName_Search.Size = New System.Drawing.Size(185, 21)
        Me.txtEName_Search.TabIndex = 2
        '
        'lblTName
        '
        Me.lblTName.AutoSize = True
        Me.lblTName.BackColor = System.Drawing.Color.Transparent
        Me.lblTName.Location = New System.Drawing.Point(8, 15)
        Me.lblTName.Name = "lblTName"
        Me.lblTName.Size = New System.Drawing.Size(34, 13)
        Me.lblTName.TabIndex = 0
        Me.lblTName.Text = "Name"
        '
        'utcEmployee
        '
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance31.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance31.BorderColor = System.Drawing.Color.White
        Appearance31.FontData.BoldAsString = "False"
        Appearance31.FontData.SizeInPoints = 8.0!
        Appearance31.ForeColor = System.Drawing.Color.White
        Me.utcEmployee.ActiveTabAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.FontData.SizeInPoints = 8.0!
        Appearance32.ForeColor = System.Drawing.Color.White
        Me.utcEmployee.Appearance = Appearance32
        Appearance33.BackColor = System.Drawing.Color.White
        Me.utcEmployee.ClientAreaAppearance = Appearance33
        Me.utcEmployee.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcEmployee.Controls.Add(Me.utpcGeneral)
        Me.utcEmployee.Controls.Add(Me.utpcOthers)
        Me.utcEmployee.Controls.Add(Me.utpcProject)
        Me.utcEmployee.Controls.Add(Me.utpcTask)
        Me.utcEmployee.Controls.Add(Me.utpcAdhoc)
        Me.utcEmployee.Controls.Add(Me.utpcLeave)
        Me.utcEmployee.Controls.Add(Me.UltraTabPageControl1)
        Appearance35.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcEmployee.HotTrackAppearance = Appearance35
        Me.utcEmployee.Location = New System.Drawing.Point(44, 336)
        Me.utcEmployee.Name = "utcEmployee"
        Me.utcEmployee.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcEmployee.Size = New System.Drawing.Size(864, 292)
        Me.utcEmployee.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(10)
        Me.utcEmployee.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance36.BackColor = System.Drawing.Color.White
        Me.utcEmployee.TabHeaderAreaAppearance = Appearance36
        Me.utcEmployee.TabIndex = 23
        Me.utcEmployee.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab8.Key = "General"
        UltraTab8.TabPage = Me.utpcGeneral
        UltraTab8.Text = "General"
        UltraTab9.Key = "Others"
        UltraTab9.TabPage = Me.utpcOthers
        UltraTab9.Text = "Others"
        UltraTab10.Key = "Project"
        UltraTab10.TabPage = Me.utpcProject
        UltraTab10.Text = "Project"
        UltraTab11.Key = "Task"
        UltraTab11.TabPage = Me.utpcTask
        UltraTab11.Text = "Task"
        UltraTab12.Key = "Adhoc"
        UltraTab12.TabPage = Me.utpcAdhoc
        UltraTab12.Text = "Adhoc"
        UltraTab13.Key = "Leave"
        UltraTab13.TabPage = Me.utpcLeave
        UltraTab13.Text = "Leave"
        UltraTab14.Key = "Login Details"
        UltraTab14.TabPage = Me.UltraTabPageControl1
        UltraTab14.Text = "Login Details"
        Me.utcEmployee.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab8, UltraTab9, UltraTab10, UltraTab11, UltraTab12, UltraTab13, UltraTab14})
        Me.utcEmployee.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.utcEmployee.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.utcEmployee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.utcEmployee.ViewStyle = CType(3, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(862, 269)
        '
        'ugbDetails
        '
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance39
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance40
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1022, 58)
        Me.ugbDetails.TabIndex = 664
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(176, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(107, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Details"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(281, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 669
        '
        'lblEmp
        '
        Me.lblEmp.AutoSize = True
        Me.lblEmp.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEmp.Location = New System.Drawing.Point(811, 25)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(0, 18)
        Me.lblEmp.TabIndex = 663
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = My.Resources.Resources.green_right
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.White
        Me.lblEmo.Location = New System.Drawing.Point(39, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(146, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Employee"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = My.Resources.Resources.green_left
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'frmEmployee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.utcEmployee)
        Me.Controls.Add(Me.grpsearch)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEmployee"
        Me.Text = "Employee"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcOthers.ResumeLayout(False)
        Me.utpcOthers.PerformLayout()
        Me.utpcProject.ResumeLayout(False)
        CType(Me.grdPMOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmpProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTask.ResumeLayout(False)
        CType(Me.grdEmpTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcAdhoc.ResumeLayout(False)
        CType(Me.grdAdProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcLeave.ResumeLayout(False)
        Me.utpcLeave.PerformLayout()
        CType(Me.grdLeave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.epEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpsearch.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.utcEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcEmployee.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
