' Designer-side part of a Windows Forms daily timesheet form: the constructor builds its controls,
' and Dispose releases them. The schedule day view, the navigation buttons, the status and heading
' labels, the lock picture, the quick-link split button with its menu items, and the tooltip are
' declared WithEvents, so Handles clauses anywhere in the partial class can bind to them. The
' private fields hold the form's working state: four DataTables, hour totals, Long identifiers,
' and period, date and employee values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDailyTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents control exists before any
    ''' handler or other code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form disposal run even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not during finalization,
            ' and it can be Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents tsbQuickLink As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExpenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApproveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApproveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblOvertimeReason As System.Windows.Forms.Label
    Friend WithEvents ttDailyTimesheet As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These tables start as Nothing, so code must assign them before reading rows.
    ''' </summary>
    Private odt_DayTable As DataTable
    Private odt_ProSummary As DataTable
    Private odt_TaskSummary As DataTable
    Private odt_LeaveDate As DataTable

    Private wd_BaseHrs As Double
    Private wd_TotNoOfhrs As Double
    Private wd_NoofHrs As Double
    Private wd_OThrs As Double

    ''' <summary>
    ''' These Long identifiers default to 0 until set.
    ''' </summary>
    Private wl_TmID As Long
    Private wl_LinkID As Long
    Private wl_AttID As Long
    Private wl_TmdID As Long
    Private wl_StatusID As Long
    Private wl_ReqLeave As Long
    Private wl_HllID As Long
    Private wl_ExpStsID As Long
    Private wl_SEID As Long
    Private wl_StmID As Long

    Private wl_LvID As Long
    Private wl_LvType As Long
    Private wl_NoOfDays As Long

    'Variable for the button is used
    Private _LoadForm As eLoadType = eLoadType.FromTimeSheet
    Dim wb_FTP_Enable As Boolean

    Dim wl_Year As Long
    Dim wl_Count As Long
    Dim wi_Month As Integer
    ''' <summary>
    ''' Both range bounds are Strings despite the date prefix, so code must format and parse them
    ''' itself.
    ''' </summary>
    Dim wdt_FromDate As String
    Dim wdt_ToDate As String
    Dim ws_EmpName As String
    Dim ws_DisDate As String
    Dim wl_EmpID As Long
End Class
