' Declares a Windows Forms time-sheet window that implements ITransaction. It holds the designer's
' controls (a day-view schedule, navigation buttons, toolbar buttons with a quick-link menu, a
' time picker and a project summary grid) and private fields that keep DataTables and IDs between
' handlers. The constructor builds the controls, and Dispose releases them. wp_TrialCount
' refreshes the trial-usage label from the Timesheet table.
Option Explicit On
Option Strict On

Imports System.Net.Mail

Imports Microsoft.Office
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.ComponentModel
Imports System.Data.Common

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Container for the designer's components; Dispose releases it only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any method declared with Handles on this control receive its events while
    ''' the field refers to the control.
    ''' </summary>
    Friend WithEvents udvDay As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents lblOvertimeReason As System.Windows.Forms.Label
    Friend WithEvents btnPreMonth As System.Windows.Forms.Button
    Friend WithEvents btnNxtMnth As System.Windows.Forms.Button
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblSheet As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssAdd As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssEdit As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbQukLnk As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmiTimesheetQlnk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQlSubmit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQlCheckStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExpQl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQlExpDet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQlLeave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRequestQl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtpToTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grdProjectSummary As System.Windows.Forms.DataGridView

    ''Common Global Variables
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' These tables start as Nothing until assigned, unlike those created with New just below,
    ''' which start empty and can be used at once.
    ''' </summary>
    Private odt_DayTable, odt_ProSummary, odt_TaskSummary As DataTable
    Private odt_LeaveDate As New DataTable
    Private odt_RecentTask As New DataTable
    Private odt_RejectedDates As New DataTable
    Private odt_Temp As New DataTable
    Private odt_TskLink, odt_TskAttachment, odt_FTP, odt_LinkTms As DataTable
    Private wl_StaticID As Long
    Dim OAppointment As Infragistics.Win.UltraWinSchedule.Appointment
    Private odt_FrtTms As New DataTable
    ''' <summary>
    ''' The load type defaults to FromTimeSheet unless it is assigned before use.
    ''' </summary>
    Private _LoadForm As eLoadType = eLoadType.FromTimeSheet
    Private wl_TmID, wl_LinkID, wl_AttID, wl_TmdID, wl_StatusID As Long
    Private wl_ReqLeave, wl_HllID, wl_StmID, wl_SEID, wl_OTID As Long
    Private wl_ExpStsID, wl_FtmID, wl_LvID, wl_LvType, wl_Index, wl_subTmsID As Long
    Private wd_BaseHrs, wd_TotNoOfhrs, wd_NoofHrs, wd_OThrs, wd_TotsptHrs As Double
    Private wl_NoOfDays As Long
    Private wdt_BackDate As DateTime
    Private ws_ForogotTmsDate As String
    Private wb_FTP_Enable As Boolean
    Private wb_CanEdit As Boolean
    Private wb_OpenForm As Boolean
    Private wl_Year As Int64
    Private wi_Month As Integer
    Private wl_ModID As Long

    ''' <summary>
    ''' InitializeComponent must run first, so that the control fields refer to built controls
    ''' before anything touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call and False on the finalizer path, so
        ' managed components are released only in the explicit case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs on both paths, after this class's own resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Shows in lblTrialCount how many Timesheet days of the free trial's gl_DataLock are used: the
    ''' same count the add checks stop at while there is no licence type (0). With a licence type the
    ''' label stays hidden. Called after a day's entries are added or deleted.
    ''' </summary>
    Friend Sub wp_TrialCount()
        Dim ll_Count As Long
        Try
            ' Any non-zero licence type takes the Else branch and hides the label.
            If lg_LicenseType = 0 Then
                ' COUNT(tmDate) counts the rows whose tmDate is not null; for example, 12 such
                ' rows and gl_DataLock of 30 make the label read "Trial: 12 of 30 days used".
                ll_Count = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(tmDate) FROM Timesheet"))
                lblTrialCount.Text = "Trial: " & ll_Count & " of " & gl_DataLock & " days used"
                lblTrialCount.Visible = True
            Else
                lblTrialCount.Visible = False
            End If
        Catch ex As Exception
            ' A failed query or conversion shows its message, and the label keeps its previous
            ' text and visibility.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
