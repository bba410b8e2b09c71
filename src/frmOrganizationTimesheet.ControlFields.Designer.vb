Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc


Partial Class frmOrganizationTimesheet
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsOrgTimesheet As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents udmOrgTimesheet As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmOrganizationTimesheetAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents _frmOrganizationTimesheetUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmOrganizationTimesheetUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmOrganizationTimesheetUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmOrganizationTimesheetUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents tvOrgTimesheet As System.Windows.Forms.TreeView
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents uebMyTimesheet As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents uebccGeneral As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblimgExpense As System.Windows.Forms.Label
    Friend WithEvents lblAtt As System.Windows.Forms.Label
    Friend WithEvents umvmMonth As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents lblLeave As System.Windows.Forms.Label
    Friend WithEvents llOtHrs As System.Windows.Forms.LinkLabel
    Friend WithEvents uteNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents uebccAttachment As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents btnAddAtt As System.Windows.Forms.Button
    Friend WithEvents grdAttachment As System.Windows.Forms.DataGridView
    Friend WithEvents btnViewAtt As System.Windows.Forms.Button
    Friend WithEvents btnDelAtt As System.Windows.Forms.Button
    Friend WithEvents uebccSummary As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents lblTaskSumary As System.Windows.Forms.Label
    Friend WithEvents lblProjectSummary As System.Windows.Forms.Label
    Friend WithEvents grdProjectSummary As System.Windows.Forms.DataGridView
    Friend WithEvents grdTaskSummary As System.Windows.Forms.DataGridView
    Friend WithEvents uebccExpense As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents grdExpense As System.Windows.Forms.DataGridView
    Friend WithEvents lblExpStatus As System.Windows.Forms.Label
    Friend WithEvents uebccOTReason As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents btnDeleteOTRsn As System.Windows.Forms.Button
    Friend WithEvents grdOTReason As System.Windows.Forms.DataGridView
    Friend WithEvents btnEditOTRsn As System.Windows.Forms.Button
    Friend WithEvents uebccFTP As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents btnAddFTP As System.Windows.Forms.Button
    Friend WithEvents grdFTP As System.Windows.Forms.DataGridView
    Friend WithEvents btnViewFTP As System.Windows.Forms.Button
    Friend WithEvents btnDeleteFTP As System.Windows.Forms.Button
    Friend WithEvents uebccLink As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents btnAddLink As System.Windows.Forms.Button
    Friend WithEvents grdLink As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteLink As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents lblLeaveDisplay As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents lblOvertimeReason As System.Windows.Forms.Label
    Friend WithEvents udvDay As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents lblHoliday As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblStatusRejected As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblStatusApproved As System.Windows.Forms.Label
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
End Class
