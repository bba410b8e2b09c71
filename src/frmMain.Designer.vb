<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.tsmMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmParameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSubTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEmployee = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHoliday = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLeave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRequestLeave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLeaveApprove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExpense = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTimeSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyTimeSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyMonthview = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyteam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProTeam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProTimeSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProMonthView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhocTeam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhocTimeSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhocMonthView = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProfileRights = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRegisterTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmINISettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmData = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmZap = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWwwspinsocom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWwwspinsocomTT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMaster, Me.tsmTimeSheet, Me.tsmMyteam, Me.MnuReports, Me.tsmAdmin, Me.tsmHelp, Me.tsmExit})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1028, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "Main"
        '
        'tsmMaster
        '
        Me.tsmMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmParameter, Me.tsmProject, Me.tsmWork, Me.tsmTask, Me.tsmSubTask, Me.tsmEmployee, Me.tsmiHoliday, Me.tsmiLeave, Me.tsmiRequestLeave, Me.tsmiLeaveApprove, Me.tsmiExpense})
        Me.tsmMaster.Name = "tsmMaster"
        Me.tsmMaster.Size = New System.Drawing.Size(52, 20)
        Me.tsmMaster.Text = "Master"
        '
        'tsmParameter
        '
        Me.tsmParameter.Name = "tsmParameter"
        Me.tsmParameter.Size = New System.Drawing.Size(158, 22)
        Me.tsmParameter.Text = "&Parameter"
        '
        'tsmProject
        '
        Me.tsmProject.Name = "tsmProject"
        Me.tsmProject.Size = New System.Drawing.Size(158, 22)
        Me.tsmProject.Text = "P&roject"
        '
        'tsmWork
        '
        Me.tsmWork.Name = "tsmWork"
        Me.tsmWork.Size = New System.Drawing.Size(158, 22)
        Me.tsmWork.Text = "&Work"
        '
        'tsmTask
        '
        Me.tsmTask.Name = "tsmTask"
        Me.tsmTask.Size = New System.Drawing.Size(158, 22)
        Me.tsmTask.Text = "&Task"
        '
        'tsmSubTask
        '
        Me.tsmSubTask.Name = "tsmSubTask"
        Me.tsmSubTask.Size = New System.Drawing.Size(158, 22)
        Me.tsmSubTask.Text = "&Sub Task"
        '
        'tsmEmployee
        '
        Me.tsmEmployee.Name = "tsmEmployee"
        Me.tsmEmployee.Size = New System.Drawing.Size(158, 22)
        Me.tsmEmployee.Text = "&Employee"
        '
        'tsmiHoliday
        '
        Me.tsmiHoliday.Name = "tsmiHoliday"
        Me.tsmiHoliday.Size = New System.Drawing.Size(158, 22)
        Me.tsmiHoliday.Text = "Holiday"
        '
        'tsmiLeave
        '
        Me.tsmiLeave.Name = "tsmiLeave"
        Me.tsmiLeave.Size = New System.Drawing.Size(158, 22)
        Me.tsmiLeave.Text = "Leave"
        '
        'tsmiRequestLeave
        '
        Me.tsmiRequestLeave.Name = "tsmiRequestLeave"
        Me.tsmiRequestLeave.Size = New System.Drawing.Size(158, 22)
        Me.tsmiRequestLeave.Text = "Leave Request"
        Me.tsmiRequestLeave.Visible = False
        '
        'tsmiLeaveApprove
        '
        Me.tsmiLeaveApprove.Name = "tsmiLeaveApprove"
        Me.tsmiLeaveApprove.Size = New System.Drawing.Size(158, 22)
        Me.tsmiLeaveApprove.Text = "Leave Approve"
        Me.tsmiLeaveApprove.Visible = False
        '
        'tsmiExpense
        '
        Me.tsmiExpense.Name = "tsmiExpense"
        Me.tsmiExpense.Size = New System.Drawing.Size(158, 22)
        Me.tsmiExpense.Text = "Expense"
        '
        'tsmTimeSheet
        '
        Me.tsmTimeSheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyTimeSheet, Me.tsmMyMonthview})
        Me.tsmTimeSheet.Name = "tsmTimeSheet"
        Me.tsmTimeSheet.Size = New System.Drawing.Size(72, 20)
        Me.tsmTimeSheet.Text = "Time Sheet"
        '
        'tsmMyTimeSheet
        '
        Me.tsmMyTimeSheet.Name = "tsmMyTimeSheet"
        Me.tsmMyTimeSheet.Size = New System.Drawing.Size(157, 22)
        Me.tsmMyTimeSheet.Text = "My &Time Sheet"
        '
        'tsmMyMonthview
        '
        Me.tsmMyMonthview.Name = "tsmMyMonthview"
        Me.tsmMyMonthview.Size = New System.Drawing.Size(157, 22)
        Me.tsmMyMonthview.Text = "My &Monthview "
        '
        'tsmMyteam
        '
        Me.tsmMyteam.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProTeam, Me.tsmAdhocTeam})
        Me.tsmMyteam.Name = "tsmMyteam"
        Me.tsmMyteam.Size = New System.Drawing.Size(62, 20)
        Me.tsmMyteam.Text = "My Team"
        '
        'tsmProTeam
        '
        Me.tsmProTeam.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProTimeSheet, Me.tsmProMonthView})
        Me.tsmProTeam.Name = "tsmProTeam"
        Me.tsmProTeam.Size = New System.Drawing.Size(119, 22)
        Me.tsmProTeam.Text = "Project"
        '
        'tsmProTimeSheet
        '
        Me.tsmProTimeSheet.Name = "tsmProTimeSheet"
        Me.tsmProTimeSheet.Size = New System.Drawing.Size(137, 22)
        Me.tsmProTimeSheet.Text = "TimeSheet"
        '
        'tsmProMonthView
        '
        Me.tsmProMonthView.Name = "tsmProMonthView"
        Me.tsmProMonthView.Size = New System.Drawing.Size(137, 22)
        Me.tsmProMonthView.Text = "MonthView"
        '
        'tsmAdhocTeam
        '
        Me.tsmAdhocTeam.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdhocTimeSheet, Me.tsmAdhocMonthView})
        Me.tsmAdhocTeam.Name = "tsmAdhocTeam"
        Me.tsmAdhocTeam.Size = New System.Drawing.Size(119, 22)
        Me.tsmAdhocTeam.Text = "Adhoc"
        '
        'tsmAdhocTimeSheet
        '
        Me.tsmAdhocTimeSheet.Name = "tsmAdhocTimeSheet"
        Me.tsmAdhocTimeSheet.Size = New System.Drawing.Size(170, 22)
        Me.tsmAdhocTimeSheet.Text = "Adhoc TimeSheet"
        '
        'tsmAdhocMonthView
        '
        Me.tsmAdhocMonthView.Name = "tsmAdhocMonthView"
        Me.tsmAdhocMonthView.Size = New System.Drawing.Size(170, 22)
        Me.tsmAdhocMonthView.Text = "Adhoc MonthView"
        '
        'MnuReports
        '
        Me.MnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmReports, Me.tsmMyReports})
        Me.MnuReports.Name = "MnuReports"
        Me.MnuReports.Size = New System.Drawing.Size(57, 20)
        Me.MnuReports.Text = "Reports"
        '
        'tsmReports
        '
        Me.tsmReports.Name = "tsmReports"
        Me.tsmReports.Size = New System.Drawing.Size(140, 22)
        Me.tsmReports.Text = "&Reports"
        '
        'tsmMyReports
        '
        Me.tsmMyReports.Name = "tsmMyReports"
        Me.tsmMyReports.Size = New System.Drawing.Size(140, 22)
        Me.tsmMyReports.Text = "My Reports"
        '
        'tsmAdmin
        '
        Me.tsmAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmChangePassword, Me.tsmProfileRights, Me.tsmSettings, Me.tsmData, Me.tsmZap})
        Me.tsmAdmin.Name = "tsmAdmin"
        Me.tsmAdmin.Size = New System.Drawing.Size(48, 20)
        Me.tsmAdmin.Text = "Admin"
        '
        'tsmChangePassword
        '
        Me.tsmChangePassword.Name = "tsmChangePassword"
        Me.tsmChangePassword.Size = New System.Drawing.Size(171, 22)
        Me.tsmChangePassword.Text = "Change Password"
        '
        'tsmProfileRights
        '
        Me.tsmProfileRights.Name = "tsmProfileRights"
        Me.tsmProfileRights.Size = New System.Drawing.Size(171, 22)
        Me.tsmProfileRights.Text = "Profile Rights"
        '
        'tsmSettings
        '
        Me.tsmSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRegisterTo, Me.tsmINISettings})
        Me.tsmSettings.Name = "tsmSettings"
        Me.tsmSettings.Size = New System.Drawing.Size(171, 22)
        Me.tsmSettings.Text = "Settings"
        '
        'tsmRegisterTo
        '
        Me.tsmRegisterTo.Name = "tsmRegisterTo"
        Me.tsmRegisterTo.Size = New System.Drawing.Size(142, 22)
        Me.tsmRegisterTo.Text = "&Register To"
        Me.tsmRegisterTo.Visible = False
        '
        'tsmINISettings
        '
        Me.tsmINISettings.Name = "tsmINISettings"
        Me.tsmINISettings.Size = New System.Drawing.Size(142, 22)
        Me.tsmINISettings.Text = "&INI Settings"
        '
        'tsmData
        '
        Me.tsmData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmBackup, Me.tsmRestore})
        Me.tsmData.Name = "tsmData"
        Me.tsmData.Size = New System.Drawing.Size(171, 22)
        Me.tsmData.Text = "&Data"
        '
        'tsmBackup
        '
        Me.tsmBackup.Name = "tsmBackup"
        Me.tsmBackup.Size = New System.Drawing.Size(123, 22)
        Me.tsmBackup.Text = "Backup"
        '
        'tsmRestore
        '
        Me.tsmRestore.Name = "tsmRestore"
        Me.tsmRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmRestore.Text = "Restore"
        '
        'tsmZap
        '
        Me.tsmZap.Name = "tsmZap"
        Me.tsmZap.Size = New System.Drawing.Size(171, 22)
        Me.tsmZap.Text = "Zap"
        Me.tsmZap.Visible = False
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebsiteToolStripMenuItem})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(40, 20)
        Me.tsmHelp.Text = "Help"
        '
        'WebsiteToolStripMenuItem
        '
        Me.WebsiteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmWwwspinsocom, Me.tsmWwwspinsocomTT})
        Me.WebsiteToolStripMenuItem.Name = "WebsiteToolStripMenuItem"
        Me.WebsiteToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.WebsiteToolStripMenuItem.Text = "Website"
        '
        'tsmWwwspinsocom
        '
        Me.tsmWwwspinsocom.Name = "tsmWwwspinsocom"
        Me.tsmWwwspinsocom.Size = New System.Drawing.Size(228, 22)
        Me.tsmWwwspinsocom.Text = "www.galbetia.com"
        '
        'tsmWwwspinsocomTT
        '
        Me.tsmWwwspinsocomTT.Name = "tsmWwwspinsocomTT"
        Me.tsmWwwspinsocomTT.Size = New System.Drawing.Size(228, 22)
        Me.tsmWwwspinsocomTT.Text = "www.galbetia.com/TimeTracker"
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.Size = New System.Drawing.Size(37, 20)
        Me.tsmExit.Text = "&Exit"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.mnuMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "old not used Time Tracker"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProfileRights As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmParameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSubTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmZap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyMonthview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRegisterTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmINISettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyteam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProTeam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProMonthView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhocTeam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhocTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhocMonthView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWwwspinsocom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWwwspinsocomTT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHoliday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRequestLeave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeaveApprove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExpense As System.Windows.Forms.ToolStripMenuItem
End Class
