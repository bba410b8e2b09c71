' Declares part of a Windows Form that implements IMaster: a lock picture box, previous and next
' month buttons, a tooltip and a context menu with one item. It also holds private tables,
' counters and flags that the form keeps as state. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
Imports ZipHelper
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picLock As System.Windows.Forms.PictureBox
    Friend WithEvents btnPreMonth As System.Windows.Forms.Button
    Friend WithEvents btnNxtMnth As System.Windows.Forms.Button
    Friend WithEvents ttPMTimesheet As System.Windows.Forms.ToolTip
    Friend WithEvents cmsViewDetail As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewDetails As System.Windows.Forms.ToolStripMenuItem

#Region "Veriables"
    ''' <summary>
    ''' Only this table is created with the form; the other three tables start as Nothing.
    ''' </summary>
    Private odt_LeaveDate As New DataTable
    Private odt_DayTable As DataTable
    Private odt_ProSummary As DataTable
    Private odt_TaskSummary As DataTable
    Private wl_EmpID As Long
    Private wl_ProID As Long
    Private wl_ReqLeave As Long
    Private wl_TmID As Long
    Private wl_StatusID As Long
    Private wl_stmID As Long
    Private wl_SEID As Long
    Private wl_ExpStsID As Long
    Private wl_HllID As Long
    Private wl_Year As Long
    Private wl_LvType As Long
    Private wl_LvID As Long
    Private wl_StaticID As Long
    Private wl_TmdID As Long
    Private wi_Month As Integer
    Private wl_NoOfDays As Long
    Private wl_Count As Long
    Private wd_TotNoOfhrs As Double
    Private wb_FTP_Enable As Boolean
    Private wb_Load As Boolean
    Private wd_OThrs As Double
    Private wd_BaseHrs As Double
    Private OAppointment As Infragistics.Win.UltraWinSchedule.Appointment
    Private wb_Export As Boolean
#End Region

    ''' <summary>
    ''' InitializeComponent runs first so that the WithEvents controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only when disposing is True and only if it was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in the Finally block, the base form is disposed even if releasing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
