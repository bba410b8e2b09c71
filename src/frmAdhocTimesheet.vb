' Holds the designer side of a Windows Forms window that implements ITransaction: its disposal
' logic, a few WithEvents controls, and form-level fields for data tables, IDs, hour totals, flags
' and an appointment.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdhocTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container stays Nothing unless the designer added components; when disposing is
        ' False the call comes from finalization, so managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls.
    ''' </summary>
    Friend WithEvents btnNxtMnth As System.Windows.Forms.Button
    Friend WithEvents ttAdTimesheet As System.Windows.Forms.ToolTip
    Friend WithEvents cmsViewDetails As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewDetails As System.Windows.Forms.ToolStripMenuItem

#Region "Variable Declaration"

    ''' <summary>
    ''' Only this table is created up front; the other DataTables stay Nothing until assigned.
    ''' </summary>
    Dim odt_LeaveDate As New DataTable
    Dim odt_DayTable As DataTable
    Dim odt_ProSummary As DataTable
    Dim odt_TaskSummary As DataTable
    Dim wl_EmpID As Long
    Dim wl_ProID As Long
    Dim wl_ReqLeave As Long
    Dim wl_TmID As Long
    Dim wl_StatusID As Long
    Dim wl_stmID As Long
    Dim wl_SEID As Long
    Dim wl_ExpStsID As Long
    Dim wl_HllID As Long
    Dim wl_LvType As Long
    Dim wl_LvID As Long
    Dim wl_StaticID As Long
    Dim wl_TmdID As Long
    Dim wl_NoOfDays As Long
    Dim wd_TotNoOfhrs As Double
    Dim wb_FTP_Enable As Boolean
    Dim wb_Load As Boolean
    Dim wd_OThrs As Double
    Dim wd_BaseHrs As Double
    Dim OAppointment As Appointment
    Dim wb_Export As Boolean
    Dim wl_Year As Long
    Dim wl_Count As Long
    Dim wi_Month As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any designer control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
