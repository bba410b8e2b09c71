Partial Class frmTimeDetails
    Inherits System.Windows.Forms.Form

 
    <System.Diagnostics. _
    DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeDetails))
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.btnHrs = New System.Windows.Forms.Button
    Me.cmsHrs = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.tsmi30Min = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi1Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi1Hr30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi2Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi2Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi3Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi3Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi4Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi4Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi5Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi5Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi6Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi6Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi7Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi7Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi8Hrs = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmi8Hrs30Mins = New System.Windows.Forms.ToolStripMenuItem
    Me.lblFromTime = New System.Windows.Forms.Label
    Me.txtDescription = New System.Windows.Forms.TextBox
    Me.cboTask = New System.Windows.Forms.ComboBox
    Me.btnTask = New System.Windows.Forms.Button
    Me.lblSubTask = New System.Windows.Forms.Label
    Me.dtpToTime = New System.Windows.Forms.DateTimePicker
    Me.btnRefreshPRo = New System.Windows.Forms.Button
    Me.lblWork = New System.Windows.Forms.Label
    Me.btnSubTask = New System.Windows.Forms.Button
    Me.cboProject = New System.Windows.Forms.ComboBox
    Me.btnRefreshSub = New System.Windows.Forms.Button
    Me.lblProject = New System.Windows.Forms.Label
    Me.btnWork = New System.Windows.Forms.Button
    Me.dtpFromTime = New System.Windows.Forms.DateTimePicker
    Me.lblToTime = New System.Windows.Forms.Label
    Me.btnRefreshWork = New System.Windows.Forms.Button
    Me.cboSubTask = New System.Windows.Forms.ComboBox
    Me.lblDescription = New System.Windows.Forms.Label
    Me.cboWork = New System.Windows.Forms.ComboBox
    Me.btnrefreshTask = New System.Windows.Forms.Button
    Me.lblTask = New System.Windows.Forms.Label
    Me.btnProject = New System.Windows.Forms.Button
    Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.btnAddLink = New System.Windows.Forms.Button
    Me.lblLink = New System.Windows.Forms.Label
    Me.btnDeleteLink = New System.Windows.Forms.Button
    Me.grdTaskLink = New System.Windows.Forms.DataGridView
    Me.btnView = New System.Windows.Forms.Button
    Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.btnAddAtt = New System.Windows.Forms.Button
    Me.lbltskAttachment = New System.Windows.Forms.Label
    Me.btnDelAtt = New System.Windows.Forms.Button
    Me.grdTskAtt = New System.Windows.Forms.DataGridView
    Me.btnViewAtt = New System.Windows.Forms.Button
    Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.btnAddFTP = New System.Windows.Forms.Button
    Me.lblFtp = New System.Windows.Forms.Label
    Me.btnDeleteFTP = New System.Windows.Forms.Button
    Me.grdFTP = New System.Windows.Forms.DataGridView
    Me.btnViewFTP = New System.Windows.Forms.Button
    Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.btnRefOTRsn = New System.Windows.Forms.Button
    Me.btnAddOTReason = New System.Windows.Forms.Button
    Me.lblOtHrs = New System.Windows.Forms.Label
    Me.txtOTDescription = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.cboOTReason = New System.Windows.Forms.ComboBox
    Me.lblOTReason = New System.Windows.Forms.Label
    Me.epTimeDetails = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.TlStrip = New System.Windows.Forms.ToolStrip
    Me.btnNew = New System.Windows.Forms.ToolStripButton
    Me.tssNew = New System.Windows.Forms.ToolStripSeparator
    Me.btnSave = New System.Windows.Forms.ToolStripButton
    Me.tssSave = New System.Windows.Forms.ToolStripSeparator
    Me.btnClose = New System.Windows.Forms.ToolStripButton
    Me.ttTimeDetails = New System.Windows.Forms.ToolTip(Me.components)
    Me.utcTimeDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl
    Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Me.UltraTabPageControl1.SuspendLayout()
    Me.cmsHrs.SuspendLayout()
    Me.UltraTabPageControl2.SuspendLayout()
    CType(Me.grdTaskLink, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UltraTabPageControl3.SuspendLayout()
    CType(Me.grdTskAtt, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UltraTabPageControl4.SuspendLayout()
    CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UltraTabPageControl5.SuspendLayout()
    CType(Me.epTimeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TlStrip.SuspendLayout()
    CType(Me.utcTimeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.utcTimeDetails.SuspendLayout()
    Me.SuspendLayout()
    '
    'UltraTabPageControl1
    '
    Me.UltraTabPageControl1.Controls.Add(Me.btnHrs)
    Me.UltraTabPageControl1.Controls.Add(Me.lblFromTime)
    Me.UltraTabPageControl1.Controls.Add(Me.txtDescription)
    Me.UltraTabPageControl1.Controls.Add(Me.cboTask)
    Me.UltraTabPageControl1.Controls.Add(Me.btnTask)
    Me.UltraTabPageControl1.Controls.Add(Me.lblSubTask)
    Me.UltraTabPageControl1.Controls.Add(Me.dtpToTime)
    Me.UltraTabPageControl1.Controls.Add(Me.btnRefreshPRo)
    Me.UltraTabPageControl1.Controls.Add(Me.lblWork)
    Me.UltraTabPageControl1.Controls.Add(Me.btnSubTask)
    Me.UltraTabPageControl1.Controls.Add(Me.cboProject)
    Me.UltraTabPageControl1.Controls.Add(Me.btnRefreshSub)
    Me.UltraTabPageControl1.Controls.Add(Me.lblProject)
    Me.UltraTabPageControl1.Controls.Add(Me.btnWork)
    Me.UltraTabPageControl1.Controls.Add(Me.dtpFromTime)
    Me.UltraTabPageControl1.Controls.Add(Me.lblToTime)
    Me.UltraTabPageControl1.Controls.Add(Me.btnRefreshWork)
    Me.UltraTabPageControl1.Controls.Add(Me.cboSubTask)
    Me.UltraTabPageControl1.Controls.Add(Me.lblDescription)
    Me.UltraTabPageControl1.Controls.Add(Me.cboWork)
    Me.UltraTabPageControl1.Controls.Add(Me.btnrefreshTask)
    Me.UltraTabPageControl1.Controls.Add(Me.lblTask)
    Me.UltraTabPageControl1.Controls.Add(Me.btnProject)
    Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
    Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
    Me.UltraTabPageControl1.Size = New System.Drawing.Size(351, 316)
    '
    'btnHrs
    '
    Me.btnHrs.ContextMenuStrip = Me.cmsHrs
    Me.btnHrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnHrs.ForeColor = System.Drawing.Color.Black
    Me.btnHrs.Location = New System.Drawing.Point(159, 284)
    Me.btnHrs.Name = "btnHrs"
    Me.btnHrs.Size = New System.Drawing.Size(22, 22)
    Me.btnHrs.TabIndex = 40
    Me.btnHrs.Text = "Q"
    Me.ttTimeDetails.SetToolTip(Me.btnHrs, "Quick Link")
    Me.btnHrs.UseVisualStyleBackColor = True
    '
    'cmsHrs
    '
    Me.cmsHrs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi30Min, Me.tsmi1Hrs, Me.tsmi1Hr30Mins, Me.tsmi2Hrs, Me.tsmi2Hrs30Mins, Me.tsmi3Hrs, Me.tsmi3Hrs30Mins, Me.tsmi4Hrs, Me.tsmi4Hrs30Mins, Me.tsmi5Hrs, Me.tsmi5Hrs30Mins, Me.tsmi6Hrs, Me.tsmi6Hrs30Mins, Me.tsmi7Hrs, Me.tsmi7Hrs30Mins, Me.tsmi8Hrs, Me.tsmi8Hrs30Mins})
    Me.cmsHrs.Name = "cmsHrs"
    Me.cmsHrs.ShowImageMargin = False
    Me.cmsHrs.Size = New System.Drawing.Size(125, 378)
    '
    'tsmi30Min
    '
    Me.tsmi30Min.Name = "tsmi30Min"
    Me.tsmi30Min.Size = New System.Drawing.Size(124, 22)
    Me.tsmi30Min.Text = "30 Mins"
    '
    'tsmi1Hrs
    '
    Me.tsmi1Hrs.Name = "tsmi1Hrs"
    Me.tsmi1Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi1Hrs.Text = "1 Hr"
    '
    'tsmi1Hr30Mins
    '
    Me.tsmi1Hr30Mins.Name = "tsmi1Hr30Mins"
    Me.tsmi1Hr30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi1Hr30Mins.Text = "1 Hr 30 Mins"
    '
    'tsmi2Hrs
    '
    Me.tsmi2Hrs.Name = "tsmi2Hrs"
    Me.tsmi2Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi2Hrs.Text = "2 Hrs"
    '
    'tsmi2Hrs30Mins
    '
    Me.tsmi2Hrs30Mins.Name = "tsmi2Hrs30Mins"
    Me.tsmi2Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi2Hrs30Mins.Text = "2 Hrs 30 Mins"
    '
    'tsmi3Hrs
    '
    Me.tsmi3Hrs.Name = "tsmi3Hrs"
    Me.tsmi3Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi3Hrs.Text = "3 Hrs"
    '
    'tsmi3Hrs30Mins
    '
    Me.tsmi3Hrs30Mins.Name = "tsmi3Hrs30Mins"
    Me.tsmi3Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi3Hrs30Mins.Text = "3 Hrs 30 Mins"
    '
    'tsmi4Hrs
    '
    Me.tsmi4Hrs.Name = "tsmi4Hrs"
    Me.tsmi4Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi4Hrs.Text = "4 Hrs"
    '
    'tsmi4Hrs30Mins
    '
    Me.tsmi4Hrs30Mins.Name = "tsmi4Hrs30Mins"
    Me.tsmi4Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi4Hrs30Mins.Text = "4 Hrs 30 Mins"
    '
    'tsmi5Hrs
    '
    Me.tsmi5Hrs.Name = "tsmi5Hrs"
    Me.tsmi5Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi5Hrs.Text = "5 Hrs"
    '
    'tsmi5Hrs30Mins
    '
    Me.tsmi5Hrs30Mins.Name = "tsmi5Hrs30Mins"
    Me.tsmi5Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi5Hrs30Mins.Text = "5 Hrs 30 Mins"
    '
    'tsmi6Hrs
    '
    Me.tsmi6Hrs.Name = "tsmi6Hrs"
    Me.tsmi6Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi6Hrs.Text = "6 Hrs"
    '
    'tsmi6Hrs30Mins
    '
    Me.tsmi6Hrs30Mins.Name = "tsmi6Hrs30Mins"
    Me.tsmi6Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi6Hrs30Mins.Text = "6 Hrs 30 Mins"
    '
    'tsmi7Hrs
    '
    Me.tsmi7Hrs.Name = "tsmi7Hrs"
    Me.tsmi7Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi7Hrs.Text = "7 Hrs"
    '
    'tsmi7Hrs30Mins
    '
    Me.tsmi7Hrs30Mins.Name = "tsmi7Hrs30Mins"
    Me.tsmi7Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi7Hrs30Mins.Text = "7 Hrs 30 Mins"
    '
    'tsmi8Hrs
    '
    Me.tsmi8Hrs.Name = "tsmi8Hrs"
    Me.tsmi8Hrs.Size = New System.Drawing.Size(124, 22)
    Me.tsmi8Hrs.Text = "8 Hrs"
    '
    'tsmi8Hrs30Mins
    '
    Me.tsmi8Hrs30Mins.Name = "tsmi8Hrs30Mins"
    Me.tsmi8Hrs30Mins.Size = New System.Drawing.Size(124, 22)
    Me.tsmi8Hrs30Mins.Text = "8 Hrs 30 Mins"
    '
    'lblFromTime
    '
    Me.lblFromTime.AutoSize = True
    Me.lblFromTime.BackColor = System.Drawing.Color.Transparent
    Me.lblFromTime.Location = New System.Drawing.Point(20, 20)
    Me.lblFromTime.Name = "lblFromTime"
    Me.lblFromTime.Size = New System.Drawing.Size(65, 13)
    Me.lblFromTime.TabIndex = 8
    Me.lblFromTime.Text = "From Time *"
    '
    'txtDescription
    '
    Me.txtDescription.Location = New System.Drawing.Point(88, 208)
    Me.txtDescription.MaxLength = 255
    Me.txtDescription.Multiline = True
    Me.txtDescription.Name = "txtDescription"
    Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtDescription.Size = New System.Drawing.Size(247, 70)
    Me.txtDescription.TabIndex = 38
    '
    'cboTask
    '
    Me.cboTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboTask.FormattingEnabled = True
    Me.cboTask.Location = New System.Drawing.Point(88, 144)
    Me.cboTask.Name = "cboTask"
    Me.cboTask.Size = New System.Drawing.Size(182, 21)
    Me.cboTask.TabIndex = 5
    '
    'btnTask
    '
    Me.btnTask.Location = New System.Drawing.Point(286, 142)
    Me.btnTask.Name = "btnTask"
    Me.btnTask.Size = New System.Drawing.Size(22, 22)
    Me.btnTask.TabIndex = 34
    Me.btnTask.Text = "+"
    Me.ttTimeDetails.SetToolTip(Me.btnTask, "Go to Task Master")
    Me.btnTask.UseVisualStyleBackColor = True
    '
    'lblSubTask
    '
    Me.lblSubTask.AutoSize = True
    Me.lblSubTask.BackColor = System.Drawing.Color.Transparent
    Me.lblSubTask.Location = New System.Drawing.Point(20, 179)
    Me.lblSubTask.Name = "lblSubTask"
    Me.lblSubTask.Size = New System.Drawing.Size(50, 13)
    Me.lblSubTask.TabIndex = 7
    Me.lblSubTask.Text = "Sub Task"
    '
    'dtpToTime
    '
    Me.dtpToTime.CustomFormat = "HH:mm"
    Me.dtpToTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpToTime.Location = New System.Drawing.Point(88, 48)
    Me.dtpToTime.Name = "dtpToTime"
    Me.dtpToTime.ShowUpDown = True
    Me.dtpToTime.Size = New System.Drawing.Size(247, 21)
    Me.dtpToTime.TabIndex = 2
    '
    'btnRefreshPRo
    '
    Me.btnRefreshPRo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnRefreshPRo.Location = New System.Drawing.Point(313, 78)
    Me.btnRefreshPRo.Name = "btnRefreshPRo"
    Me.btnRefreshPRo.Size = New System.Drawing.Size(22, 22)
    Me.btnRefreshPRo.TabIndex = 31
    Me.btnRefreshPRo.Text = "R"
    Me.ttTimeDetails.SetToolTip(Me.btnRefreshPRo, "Refresh Project List")
    Me.btnRefreshPRo.UseVisualStyleBackColor = True
    '
    'lblWork
    '
    Me.lblWork.AutoSize = True
    Me.lblWork.BackColor = System.Drawing.Color.Transparent
    Me.lblWork.Location = New System.Drawing.Point(20, 115)
    Me.lblWork.Name = "lblWork"
    Me.lblWork.Size = New System.Drawing.Size(32, 13)
    Me.lblWork.TabIndex = 5
    Me.lblWork.Text = "Work"
    '
    'btnSubTask
    '
    Me.btnSubTask.Location = New System.Drawing.Point(286, 174)
    Me.btnSubTask.Name = "btnSubTask"
    Me.btnSubTask.Size = New System.Drawing.Size(22, 22)
    Me.btnSubTask.TabIndex = 36
    Me.btnSubTask.Text = "+"
    Me.ttTimeDetails.SetToolTip(Me.btnSubTask, "Go to Sub Task Master")
    Me.btnSubTask.UseVisualStyleBackColor = True
    '
    'cboProject
    '
    Me.cboProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboProject.FormattingEnabled = True
    Me.cboProject.Location = New System.Drawing.Point(88, 80)
    Me.cboProject.Name = "cboProject"
    Me.cboProject.Size = New System.Drawing.Size(182, 21)
    Me.cboProject.TabIndex = 3
    '
    'btnRefreshSub
    '
    Me.btnRefreshSub.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnRefreshSub.Location = New System.Drawing.Point(313, 174)
    Me.btnRefreshSub.Name = "btnRefreshSub"
    Me.btnRefreshSub.Size = New System.Drawing.Size(22, 22)
    Me.btnRefreshSub.TabIndex = 37
    Me.btnRefreshSub.Text = "R"
    Me.ttTimeDetails.SetToolTip(Me.btnRefreshSub, "Refresh Sub Task List")
    Me.btnRefreshSub.UseVisualStyleBackColor = True
    '
    'lblProject
    '
    Me.lblProject.AutoSize = True
    Me.lblProject.BackColor = System.Drawing.Color.Transparent
    Me.lblProject.Location = New System.Drawing.Point(20, 83)
    Me.lblProject.Name = "lblProject"
    Me.lblProject.Size = New System.Drawing.Size(41, 13)
    Me.lblProject.TabIndex = 4
    Me.lblProject.Text = "Project"
    '
    'btnWork
    '
    Me.btnWork.Location = New System.Drawing.Point(286, 110)
    Me.btnWork.Name = "btnWork"
    Me.btnWork.Size = New System.Drawing.Size(22, 22)
    Me.btnWork.TabIndex = 32
    Me.btnWork.Text = "+"
    Me.ttTimeDetails.SetToolTip(Me.btnWork, "Go to Work Master")
    Me.btnWork.UseVisualStyleBackColor = True
    '
    'dtpFromTime
    '
    Me.dtpFromTime.CustomFormat = "HH:mm"
    Me.dtpFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpFromTime.Location = New System.Drawing.Point(88, 16)
    Me.dtpFromTime.Name = "dtpFromTime"
    Me.dtpFromTime.ShowUpDown = True
    Me.dtpFromTime.Size = New System.Drawing.Size(247, 21)
    Me.dtpFromTime.TabIndex = 1
    '
    'lblToTime
    '
    Me.lblToTime.AutoSize = True
    Me.lblToTime.BackColor = System.Drawing.Color.Transparent
    Me.lblToTime.Location = New System.Drawing.Point(20, 52)
    Me.lblToTime.Name = "lblToTime"
    Me.lblToTime.Size = New System.Drawing.Size(53, 13)
    Me.lblToTime.TabIndex = 9
    Me.lblToTime.Text = "To Time *"
    '
    'btnRefreshWork
    '
    Me.btnRefreshWork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnRefreshWork.Location = New System.Drawing.Point(313, 110)
    Me.btnRefreshWork.Name = "btnRefreshWork"
    Me.btnRefreshWork.Size = New System.Drawing.Size(22, 22)
    Me.btnRefreshWork.TabIndex = 33
    Me.btnRefreshWork.Text = "R"
    Me.ttTimeDetails.SetToolTip(Me.btnRefreshWork, "Refresh Work List")
    Me.btnRefreshWork.UseVisualStyleBackColor = True
    '
    'cboSubTask
    '
    Me.cboSubTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboSubTask.FormattingEnabled = True
    Me.cboSubTask.Location = New System.Drawing.Point(88, 176)
    Me.cboSubTask.Name = "cboSubTask"
    Me.cboSubTask.Size = New System.Drawing.Size(182, 21)
    Me.cboSubTask.TabIndex = 6
    '
    'lblDescription
    '
    Me.lblDescription.AutoSize = True
    Me.lblDescription.BackColor = System.Drawing.Color.Transparent
    Me.lblDescription.Location = New System.Drawing.Point(20, 211)
    Me.lblDescription.Name = "lblDescription"
    Me.lblDescription.Size = New System.Drawing.Size(60, 13)
    Me.lblDescription.TabIndex = 39
    Me.lblDescription.Text = "Description"
    '
    'cboWork
    '
    Me.cboWork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboWork.FormattingEnabled = True
    Me.cboWork.Location = New System.Drawing.Point(88, 112)
    Me.cboWork.Name = "cboWork"
    Me.cboWork.Size = New System.Drawing.Size(182, 21)
    Me.cboWork.TabIndex = 4
    '
    'btnrefreshTask
    '
    Me.btnrefreshTask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnrefreshTask.Location = New System.Drawing.Point(313, 142)
    Me.btnrefreshTask.Name = "btnrefreshTask"
    Me.btnrefreshTask.Size = New System.Drawing.Size(22, 22)
    Me.btnrefreshTask.TabIndex = 35
    Me.btnrefreshTask.Text = "R"
    Me.ttTimeDetails.SetToolTip(Me.btnrefreshTask, "Refresh Task List")
    Me.btnrefreshTask.UseVisualStyleBackColor = True
    '
    'lblTask
    '
    Me.lblTask.AutoSize = True
    Me.lblTask.BackColor = System.Drawing.Color.Transparent
    Me.lblTask.Location = New System.Drawing.Point(20, 147)
    Me.lblTask.Name = "lblTask"
    Me.lblTask.Size = New System.Drawing.Size(38, 13)
    Me.lblTask.TabIndex = 6
    Me.lblTask.Text = "Task *"
    '
    'btnProject
    '
    Me.btnProject.Location = New System.Drawing.Point(286, 78)
    Me.btnProject.Name = "btnProject"
    Me.btnProject.Size = New System.Drawing.Size(22, 22)
    Me.btnProject.TabIndex = 30
    Me.btnProject.Text = "+"
    Me.ttTimeDetails.SetToolTip(Me.btnProject, "Go to Project Master")
    Me.btnProject.UseVisualStyleBackColor = True
    '
    'UltraTabPageControl2
    '
    Me.UltraTabPageControl2.Controls.Add(Me.btnAddLink)
    Me.UltraTabPageControl2.Controls.Add(Me.lblLink)
    Me.UltraTabPageControl2.Controls.Add(Me.btnDeleteLink)
    Me.UltraTabPageControl2.Controls.Add(Me.grdTaskLink)
    Me.UltraTabPageControl2.Controls.Add(Me.btnView)
    Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
    Me.UltraTabPageControl2.Size = New System.Drawing.Size(351, 316)
    '
    'btnAddLink
    '
    Me.btnAddLink.BackgroundImage = My.Resources.Resources.add
    Me.btnAddLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnAddLink.FlatAppearance.BorderSize = 0
    Me.btnAddLink.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnAddLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnAddLink.Location = New System.Drawing.Point(291, 10)
    Me.btnAddLink.Name = "btnAddLink"
    Me.btnAddLink.Size = New System.Drawing.Size(20, 20)
    Me.btnAddLink.TabIndex = 610
    Me.ttTimeDetails.SetToolTip(Me.btnAddLink, "Add Link")
    Me.btnAddLink.UseVisualStyleBackColor = True
    '
    'lblLink
    '
    Me.lblLink.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lblLink.Location = New System.Drawing.Point(11, 14)
    Me.lblLink.Name = "lblLink"
    Me.lblLink.Size = New System.Drawing.Size(135, 20)
    Me.lblLink.TabIndex = 611
    Me.lblLink.Text = "Task Link"
    '
    'btnDeleteLink
    '
    Me.btnDeleteLink.BackgroundImage = My.Resources.Resources.trash_bin
    Me.btnDeleteLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnDeleteLink.FlatAppearance.BorderSize = 0
    Me.btnDeleteLink.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnDeleteLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnDeleteLink.Location = New System.Drawing.Point(317, 10)
    Me.btnDeleteLink.Name = "btnDeleteLink"
    Me.btnDeleteLink.Size = New System.Drawing.Size(17, 20)
    Me.btnDeleteLink.TabIndex = 612
    Me.ttTimeDetails.SetToolTip(Me.btnDeleteLink, "Delete Link")
    Me.btnDeleteLink.UseVisualStyleBackColor = True
    '
    'grdTaskLink
    '
    Me.grdTaskLink.AllowUserToAddRows = False
    Me.grdTaskLink.AllowUserToDeleteRows = False
    Me.grdTaskLink.AllowUserToResizeRows = False
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
    Me.grdTaskLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.grdTaskLink.BackgroundColor = System.Drawing.Color.White
    Me.grdTaskLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.grdTaskLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
    Me.grdTaskLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.grdTaskLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.grdTaskLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.grdTaskLink.EnableHeadersVisualStyles = False
    Me.grdTaskLink.GridColor = System.Drawing.Color.Gray
    Me.grdTaskLink.Location = New System.Drawing.Point(11, 37)
    Me.grdTaskLink.MultiSelect = False
    Me.grdTaskLink.Name = "grdTaskLink"
    Me.grdTaskLink.ReadOnly = True
    Me.grdTaskLink.RowHeadersVisible = False
    DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
    DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
    Me.grdTaskLink.RowsDefaultCellStyle = DataGridViewCellStyle3
    Me.grdTaskLink.RowTemplate.Height = 18
    Me.grdTaskLink.RowTemplate.ReadOnly = True
    Me.grdTaskLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdTaskLink.Size = New System.Drawing.Size(323, 128)
    Me.grdTaskLink.StandardTab = True
    Me.grdTaskLink.TabIndex = 609
    '
    'btnView
    '
    Me.btnView.BackColor = System.Drawing.Color.Transparent
    Me.btnView.BackgroundImage = CType(resources.GetObject("btnView.BackgroundImage"), System.Drawing.Image)
    Me.btnView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnView.FlatAppearance.BorderSize = 0
    Me.btnView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnView.Location = New System.Drawing.Point(260, 10)
    Me.btnView.Name = "btnView"
    Me.btnView.Size = New System.Drawing.Size(25, 20)
    Me.btnView.TabIndex = 608
    Me.ttTimeDetails.SetToolTip(Me.btnView, "View Link")
    Me.btnView.UseVisualStyleBackColor = False
    '
    'UltraTabPageControl3
    '
    Me.UltraTabPageControl3.Controls.Add(Me.btnAddAtt)
    Me.UltraTabPageControl3.Controls.Add(Me.lbltskAttachment)
    Me.UltraTabPageControl3.Controls.Add(Me.btnDelAtt)
    Me.UltraTabPageControl3.Controls.Add(Me.grdTskAtt)
    Me.UltraTabPageControl3.Controls.Add(Me.btnViewAtt)
    Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
    Me.UltraTabPageControl3.Size = New System.Drawing.Size(351, 316)
    '
    'btnAddAtt
    '
    Me.btnAddAtt.BackgroundImage = My.Resources.Resources.add
    Me.btnAddAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnAddAtt.FlatAppearance.BorderSize = 0
    Me.btnAddAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnAddAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnAddAtt.Location = New System.Drawing.Point(285, 10)
    Me.btnAddAtt.Name = "btnAddAtt"
    Me.btnAddAtt.Size = New System.Drawing.Size(20, 20)
    Me.btnAddAtt.TabIndex = 615
    Me.ttTimeDetails.SetToolTip(Me.btnAddAtt, "Add Attachment")
    Me.btnAddAtt.UseVisualStyleBackColor = True
    '
    'lbltskAttachment
    '
    Me.lbltskAttachment.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lbltskAttachment.Location = New System.Drawing.Point(11, 14)
    Me.lbltskAttachment.Name = "lbltskAttachment"
    Me.lbltskAttachment.Size = New System.Drawing.Size(135, 20)
    Me.lbltskAttachment.TabIndex = 616
    Me.lbltskAttachment.Text = "Task Attachment"
    '
    'btnDelAtt
    '
    Me.btnDelAtt.BackgroundImage = My.Resources.Resources.trash_bin
    Me.btnDelAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnDelAtt.FlatAppearance.BorderSize = 0
    Me.btnDelAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnDelAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnDelAtt.Location = New System.Drawing.Point(311, 10)
    Me.btnDelAtt.Name = "btnDelAtt"
    Me.btnDelAtt.Size = New System.Drawing.Size(17, 20)
    Me.btnDelAtt.TabIndex = 617
    Me.ttTimeDetails.SetToolTip(Me.btnDelAtt, "Delete Attachment")
    Me.btnDelAtt.UseVisualStyleBackColor = True
    '
    'grdTskAtt
    '
    Me.grdTskAtt.AllowUserToAddRows = False
    Me.grdTskAtt.AllowUserToDeleteRows = False
    Me.grdTskAtt.AllowUserToResizeRows = False
    DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
    Me.grdTskAtt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
    Me.grdTskAtt.BackgroundColor = System.Drawing.Color.White
    Me.grdTskAtt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.grdTskAtt.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
    Me.grdTskAtt.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
    DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.grdTskAtt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
    Me.grdTskAtt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.grdTskAtt.EnableHeadersVisualStyles = False
    Me.grdTskAtt.GridColor = System.Drawing.Color.Gray
    Me.grdTskAtt.Location = New System.Drawing.Point(11, 36)
    Me.grdTskAtt.MultiSelect = False
    Me.grdTskAtt.Name = "grdTskAtt"
    Me.grdTskAtt.ReadOnly = True
    Me.grdTskAtt.RowHeadersVisible = False
    DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
    DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
    Me.grdTskAtt.RowsDefaultCellStyle = DataGridViewCellStyle6
    Me.grdTskAtt.RowTemplate.Height = 18
    Me.grdTskAtt.RowTemplate.ReadOnly = True
    Me.grdTskAtt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdTskAtt.Size = New System.Drawing.Size(317, 128)
    Me.grdTskAtt.StandardTab = True
    Me.grdTskAtt.TabIndex = 614
    '
    'btnViewAtt
    '
    Me.btnViewAtt.BackColor = System.Drawing.Color.Transparent
    Me.btnViewAtt.BackgroundImage = CType(resources.GetObject("btnViewAtt.BackgroundImage"), System.Drawing.Image)
    Me.btnViewAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnViewAtt.FlatAppearance.BorderSize = 0
    Me.btnViewAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnViewAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnViewAtt.Location = New System.Drawing.Point(254, 10)
    Me.btnViewAtt.Name = "btnViewAtt"
    Me.btnViewAtt.Size = New System.Drawing.Size(25, 20)
    Me.btnViewAtt.TabIndex = 613
    Me.ttTimeDetails.SetToolTip(Me.btnViewAtt, "View Attachment")
    Me.btnViewAtt.UseVisualStyleBackColor = False
    '
    'UltraTabPageControl4
    '
    Me.UltraTabPageControl4.Controls.Add(Me.btnAddFTP)
    Me.UltraTabPageControl4.Controls.Add(Me.lblFtp)
    Me.UltraTabPageControl4.Controls.Add(Me.btnDeleteFTP)
    Me.UltraTabPageControl4.Controls.Add(Me.grdFTP)
    Me.UltraTabPageControl4.Controls.Add(Me.btnViewFTP)
    Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
    Me.UltraTabPageControl4.Size = New System.Drawing.Size(351, 316)
    '
    'btnAddFTP
    '
    Me.btnAddFTP.BackgroundImage = My.Resources.Resources.add
    Me.btnAddFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnAddFTP.FlatAppearance.BorderSize = 0
    Me.btnAddFTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnAddFTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnAddFTP.Location = New System.Drawing.Point(285, 10)
    Me.btnAddFTP.Name = "btnAddFTP"
    Me.btnAddFTP.Size = New System.Drawing.Size(20, 20)
    Me.btnAddFTP.TabIndex = 620
    Me.ttTimeDetails.SetToolTip(Me.btnAddFTP, "Add Attachment (S)")
    Me.btnAddFTP.UseVisualStyleBackColor = True
    '
    'lblFtp
    '
    Me.lblFtp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lblFtp.Location = New System.Drawing.Point(11, 14)
    Me.lblFtp.Name = "lblFtp"
    Me.lblFtp.Size = New System.Drawing.Size(135, 20)
    Me.lblFtp.TabIndex = 621
    Me.lblFtp.Text = "Task Attachment (S)"
    '
    'btnDeleteFTP
    '
    Me.btnDeleteFTP.BackgroundImage = My.Resources.Resources.trash_bin
    Me.btnDeleteFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnDeleteFTP.FlatAppearance.BorderSize = 0
    Me.btnDeleteFTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnDeleteFTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnDeleteFTP.Location = New System.Drawing.Point(311, 10)
    Me.btnDeleteFTP.Name = "btnDeleteFTP"
    Me.btnDeleteFTP.Size = New System.Drawing.Size(17, 20)
    Me.btnDeleteFTP.TabIndex = 622
    Me.ttTimeDetails.SetToolTip(Me.btnDeleteFTP, "Delete Attachment (S)")
    Me.btnDeleteFTP.UseVisualStyleBackColor = True
    '
    'grdFTP
    '
    Me.grdFTP.AllowUserToAddRows = False
    Me.grdFTP.AllowUserToDeleteRows = False
    Me.grdFTP.AllowUserToResizeRows = False
    DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
    Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
    Me.grdFTP.BackgroundColor = System.Drawing.Color.White
    Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
    Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
    DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
    Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.grdFTP.EnableHeadersVisualStyles = False
    Me.grdFTP.GridColor = System.Drawing.Color.Gray
    Me.grdFTP.Location = New System.Drawing.Point(11, 36)
    Me.grdFTP.MultiSelect = False
    Me.grdFTP.Name = "grdFTP"
    Me.grdFTP.ReadOnly = True
    Me.grdFTP.RowHeadersVisible = False
    DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
    DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
    Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle9
    Me.grdFTP.RowTemplate.Height = 18
    Me.grdFTP.RowTemplate.ReadOnly = True
    Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdFTP.Size = New System.Drawing.Size(317, 128)
    Me.grdFTP.StandardTab = True
    Me.grdFTP.TabIndex = 619
    '
    'btnViewFTP
    '
    Me.btnViewFTP.BackColor = System.Drawing.Color.Transparent
    Me.btnViewFTP.BackgroundImage = CType(resources.GetObject("btnViewFTP.BackgroundImage"), System.Drawing.Image)
    Me.btnViewFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnViewFTP.FlatAppearance.BorderSize = 0
    Me.btnViewFTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.btnViewFTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnViewFTP.Location = New System.Drawing.Point(254, 10)
    Me.btnViewFTP.Name = "btnViewFTP"
    Me.btnViewFTP.Size = New System.Drawing.Size(25, 20)
    Me.btnViewFTP.TabIndex = 618
    Me.ttTimeDetails.SetToolTip(Me.btnViewFTP, "View Attachment (S)")
    Me.btnViewFTP.UseVisualStyleBackColor = False
    '
    'UltraTabPageControl5
    '
    Me.UltraTabPageControl5.Controls.Add(Me.btnRefOTRsn)
    Me.UltraTabPageControl5.Controls.Add(Me.btnAddOTReason)
    Me.UltraTabPageControl5.Controls.Add(Me.lblOtHrs)
    Me.UltraTabPageControl5.Controls.Add(Me.txtOTDescription)
    Me.UltraTabPageControl5.Controls.Add(Me.Label1)
    Me.UltraTabPageControl5.Controls.Add(Me.cboOTReason)
    Me.UltraTabPageControl5.Controls.Add(Me.lblOTReason)
    Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
    Me.UltraTabPageControl5.Size = New System.Drawing.Size(351, 316)
    '
    'btnRefOTRsn
    '
    Me.btnRefOTRsn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnRefOTRsn.Location = New System.Drawing.Point(304, 39)
    Me.btnRefOTRsn.Name = "btnRefOTRsn"
    Me.btnRefOTRsn.Size = New System.Drawing.Size(22, 22)
    Me.btnRefOTRsn.TabIndex = 37
    Me.btnRefOTRsn.Text = "R"
    Me.ttTimeDetails.SetToolTip(Me.btnRefOTRsn, "Refresh OT Reason List")
    Me.btnRefOTRsn.UseVisualStyleBackColor = True
    '
    'btnAddOTReason
    '
    Me.btnAddOTReason.Location = New System.Drawing.Point(277, 39)
    Me.btnAddOTReason.Name = "btnAddOTReason"
    Me.btnAddOTReason.Size = New System.Drawing.Size(22, 22)
    Me.btnAddOTReason.TabIndex = 36
    Me.btnAddOTReason.Text = "+"
    Me.ttTimeDetails.SetToolTip(Me.btnAddOTReason, "Go to Parameter Master")
    Me.btnAddOTReason.UseVisualStyleBackColor = True
    '
    'lblOtHrs
    '
    Me.lblOtHrs.AutoSize = True
    Me.lblOtHrs.Location = New System.Drawing.Point(11, 19)
    Me.lblOtHrs.Name = "lblOtHrs"
    Me.lblOtHrs.Size = New System.Drawing.Size(50, 13)
    Me.lblOtHrs.TabIndex = 35
    Me.lblOtHrs.Text = "OT Hrs : "
    '
    'txtOTDescription
    '
    Me.txtOTDescription.Enabled = False
    Me.txtOTDescription.Location = New System.Drawing.Point(77, 70)
    Me.txtOTDescription.MaxLength = 255
    Me.txtOTDescription.Multiline = True
    Me.txtOTDescription.Name = "txtOTDescription"
    Me.txtOTDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtOTDescription.Size = New System.Drawing.Size(182, 84)
    Me.txtOTDescription.TabIndex = 33
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(11, 73)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(60, 13)
    Me.Label1.TabIndex = 34
    Me.Label1.Text = "Description"
    '
    'cboOTReason
    '
    Me.cboOTReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboOTReason.Enabled = False
    Me.cboOTReason.ForeColor = System.Drawing.Color.Black
    Me.cboOTReason.FormattingEnabled = True
    Me.cboOTReason.Location = New System.Drawing.Point(77, 41)
    Me.cboOTReason.Name = "cboOTReason"
    Me.cboOTReason.Size = New System.Drawing.Size(182, 21)
    Me.cboOTReason.TabIndex = 31
    '
    'lblOTReason
    '
    Me.lblOTReason.AutoSize = True
    Me.lblOTReason.Location = New System.Drawing.Point(11, 44)
    Me.lblOTReason.Name = "lblOTReason"
    Me.lblOTReason.Size = New System.Drawing.Size(52, 13)
    Me.lblOTReason.TabIndex = 32
    Me.lblOTReason.Text = "Reason *"
    '
    'epTimeDetails
    '
    Me.epTimeDetails.ContainerControl = Me
    '
    'TlStrip
    '
    Me.TlStrip.BackColor = System.Drawing.Color.White
    Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnClose})
    Me.TlStrip.Location = New System.Drawing.Point(0, 0)
    Me.TlStrip.Name = "TlStrip"
    Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
    Me.TlStrip.Size = New System.Drawing.Size(351, 36)
    Me.TlStrip.TabIndex = 21
    Me.TlStrip.Text = "ToolStrip"
    '
    'btnNew
    '
    Me.btnNew.Image = My.Resources.Resources.add
    Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(32, 33)
    Me.btnNew.Text = "New"
    Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
    'utcTimeDetails
    '
    Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
    Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
    Appearance1.BorderColor = System.Drawing.Color.White
    Appearance1.FontData.BoldAsString = "False"
    Appearance1.FontData.SizeInPoints = 8.0!
    Appearance1.ForeColor = System.Drawing.Color.White
    Me.utcTimeDetails.ActiveTabAppearance = Appearance1
    Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
    Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
    Appearance2.FontData.BoldAsString = "False"
    Appearance2.FontData.SizeInPoints = 8.0!
    Appearance2.ForeColor = System.Drawing.Color.White
    Me.utcTimeDetails.Appearance = Appearance2
    Appearance4.BackColor = System.Drawing.Color.White
    Me.utcTimeDetails.ClientAreaAppearance = Appearance4
    Me.utcTimeDetails.Controls.Add(Me.UltraTabSharedControlsPage1)
    Me.utcTimeDetails.Controls.Add(Me.UltraTabPageControl1)
    Me.utcTimeDetails.Controls.Add(Me.UltraTabPageControl2)
    Me.utcTimeDetails.Controls.Add(Me.UltraTabPageControl3)
    Me.utcTimeDetails.Controls.Add(Me.UltraTabPageControl4)
    Me.utcTimeDetails.Controls.Add(Me.UltraTabPageControl5)
    Appearance5.ForeColor = System.Drawing.Color.Gainsboro
    Me.utcTimeDetails.HotTrackAppearance = Appearance5
    Me.utcTimeDetails.Location = New System.Drawing.Point(0, 57)
    Me.utcTimeDetails.Name = "utcTimeDetails"
    Appearance3.FontData.BoldAsString = "False"
    Appearance3.ForeColor = System.Drawing.Color.Black
    Me.utcTimeDetails.SelectedTabAppearance = Appearance3
    Me.utcTimeDetails.SharedControlsPage = Me.UltraTabSharedControlsPage1
    Me.utcTimeDetails.Size = New System.Drawing.Size(353, 339)
    Me.utcTimeDetails.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
    Appearance6.BackColor = System.Drawing.Color.White
    Me.utcTimeDetails.TabHeaderAreaAppearance = Appearance6
    Me.utcTimeDetails.TabIndex = 41
    Me.utcTimeDetails.TabPadding = New System.Drawing.Size(10, 2)
    UltraTab1.Key = "General"
    UltraTab1.TabPage = Me.UltraTabPageControl1
    UltraTab1.Text = "General"
    UltraTab2.Key = "Link"
    UltraTab2.TabPage = Me.UltraTabPageControl2
    UltraTab2.Text = "Link"
    UltraTab2.Visible = False
    UltraTab3.Key = "Attachment"
    UltraTab3.TabPage = Me.UltraTabPageControl3
    UltraTab3.Text = "Attachment"
    UltraTab4.Key = "FTP"
    UltraTab4.TabPage = Me.UltraTabPageControl4
    UltraTab4.Text = "Attachment (S)"
    UltraTab5.Key = "OT"
    UltraTab5.TabPage = Me.UltraTabPageControl5
    UltraTab5.Text = "OT"
    Me.utcTimeDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
    Me.utcTimeDetails.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
    Me.utcTimeDetails.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.utcTimeDetails.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.utcTimeDetails.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
    '
    'UltraTabSharedControlsPage1
    '
    Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
    Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(351, 316)
    '
    'frmTimeDetails
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(351, 396)
    Me.ControlBox = False
    Me.Controls.Add(Me.utcTimeDetails)
    Me.Controls.Add(Me.TlStrip)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmTimeDetails"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Time Details"
    Me.UltraTabPageControl1.ResumeLayout(False)
    Me.UltraTabPageControl1.PerformLayout()
    Me.cmsHrs.ResumeLayout(False)
    Me.UltraTabPageControl2.ResumeLayout(False)
    CType(Me.grdTaskLink, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UltraTabPageControl3.ResumeLayout(False)
    CType(Me.grdTskAtt, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UltraTabPageControl4.ResumeLayout(False)
    CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UltraTabPageControl5.ResumeLayout(False)
    Me.UltraTabPageControl5.PerformLayout()
    CType(Me.epTimeDetails, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TlStrip.ResumeLayout(False)
    Me.TlStrip.PerformLayout()
    CType(Me.utcTimeDetails, System.ComponentModel.ISupportInitialize).EndInit()
    Me.utcTimeDetails.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
