Partial Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiRMTmsMonthview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMTmsAppFrgtTms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMyReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMyProfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPMMonthview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMExpDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMExpApprove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMLvDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMLvApprove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMMEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPMReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAdhocGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAGTimesheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAGMonthview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrgReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRegisterTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiControlPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WizardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPendingTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCreateDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWebSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGalbetia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiwwwTT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOTV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAttachment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAttBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAttRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMyMIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPMReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPMMIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRMMIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrgReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrgMIS As System.Windows.Forms.ToolStripMenuItem
End Class
