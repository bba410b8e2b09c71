' Partial definition of a Windows form implementing IMaster, holding its designer-created buttons,
' tooltip and context menu, plus private data tables and numeric, Boolean and appointment state
' for the rest of the class. The constructor must run InitializeComponent before any control field
' is usable, and Dispose releases the component container before handing off to the base form.
#Region " Imports "

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports System.Net.Mail
Imports System.Collections.Generic

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clauses for these controls attach only when
    ''' InitializeComponent assigns the fields.
    ''' </summary>
    Friend WithEvents btnPreMonth As System.Windows.Forms.Button
    Friend WithEvents btnNxtMnth As System.Windows.Forms.Button
    Friend WithEvents ttRMTimesheet As System.Windows.Forms.ToolTip
    Friend WithEvents cmsRMViewDetails As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewDetails As System.Windows.Forms.ToolStripMenuItem

    Dim odt_LeaveDate As New DataTable
#Region "Variable Decleration "

    ''' <summary>
    ''' Unlike odt_LeaveDate, these tables start as Nothing and must be assigned before use.
    ''' </summary>
    Dim odt_DayTable As DataTable
    Dim odt_ProSummary As DataTable
    Dim odt_TaskSummary As DataTable
    Private wl_EmpID As Long
    Private wl_ProID As Long
    Private wl_ReqLeave As Long
    Private wl_TmID As Long
    Private wl_StatusID As Long
    Private wl_stmID As Long
    Private wl_SEID As Long
    Private wl_ExpStsID As Long
    Private wl_HllID As Long
    Private wl_LvType As Long
    Private wl_LvID As Long
    Private wl_StaticID As Long
    Private wl_TmdID As Long
    Private wl_NoOfDays As Long
    Private wd_TotNoOfhrs As Double
    Private wb_FTP_Enable As Boolean
    Private wd_OThrs As Double
    Private wd_BaseHrs As Double
    Private OAppointment As Infragistics.Win.UltraWinSchedule.Appointment
    Private wb_Export As Boolean
    Private wl_Year As Long
    Private wl_Count As Long
    Private wi_Month As Integer

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' Managed components are released only on an explicit dispose, not from the finalizer,
            ' and only if a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
