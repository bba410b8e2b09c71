Imports clsDataStore.Access
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' InitializeComponent creates every WithEvents control below. Until it returns they are
    ''' Nothing, so any setup that touches controls must come after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only managed components are released here, and only when called through Dispose rather
        ' than the finalizer. components stays Nothing if the designer never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run on every path, including the finalizer path, so the form's own
        ' window handle and controls are released too.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsmi3Hrs30Mins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi4Hrs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi4Hrs30Mins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi5Hrs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi5Hrs30Mins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi6Hrs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi6Hrs30Mins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi7Hrs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi7Hrs30Mins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi8Hrs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi8Hrs30Mins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblOtHrs As System.Windows.Forms.Label
    Friend WithEvents txtOTDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboOTReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblOTReason As System.Windows.Forms.Label
    Friend WithEvents btnRefOTRsn As System.Windows.Forms.Button
    Friend WithEvents btnAddOTReason As System.Windows.Forms.Button

#Region " Global Variables "

    ''' <summary>
    ''' Every ID here starts at 0 until code assigns it.
    ''' </summary>
    Private wl_TmID As Long                         'hold tmID
    Private wl_TmdID As Long                        'holds time details-Mdid
    Private wl_HllID As Long                        'holds hullID
    Private wl_RlID As Long                         'holds roleID
    Private wl_LvID As Long                         'holds leaveID
    Private wl_HlfDay As Long                       'holds halfdayID
    Private wl_OTID As Long                         'holds otID
    Private wl_AttStcID As Long                     'holds AttSTCID
    Private wl_LnkStcID As Long                     'holds LnkSttID
    Private wl_AtmdID As Long                       'holds amdid

    ''' <summary>
    ''' Every hour figure here starts at 0.0 until code assigns it.
    ''' </summary>
    Private wd_BaseHrs As Double
    Private wd_Time As Double                       'holds datedifference
    Private wd_OTHrs As Double                      'holds otHrs
    Private wd_TempOThrs As Double                  'Holds Temp OT Hours

    Private odt_TskLink As DataTable                'Holds Values For Links
    Private odt_TskAttachment As DataTable          'Holds values for attachments
    Private odt_Temp As DataTable                   'holds amdid values temporarily
    Private odt_FTP As DataTable
    ''' <summary>
    ''' This is the only table created with the form. The other tables stay Nothing until code
    ''' assigns them, so they need a Nothing check before use.
    ''' </summary>
    Private odt_OTTemp As New DataTable            'holds ot temporarily

    Private wb_IncInWrkHrs As Boolean               'Holds value for itiid mitid values
    Private wb_FwdCapture As Boolean                'checks the middle of the day
    Private wb_FTP_Enable As Boolean                'holds the ftpenable
    ''' <summary>
    ''' A new form starts with True, so it stays in update mode until code sets this to False.
    ''' </summary>
    Private wb_ReadOnly As Boolean = True           'False: Save Mode, True:Update Mode
    Private ws_ForogotTmsDate As String              'Holds Forgot Timesheet Date


    Private wl_Count As Long

    ''' <summary>
    ''' Each form instance owns its own data access object, so two open time windows do not share
    ''' it.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

#End Region

#Region " Local Datatables and Structures used for placing it in treegrid"

    Private odt_TimeDet As DataTable
    Private odt_ProSumm As DataTable
    Private odt_TaskSumm As DataTable

#End Region

#Region " Global Objects "
    ''' <summary>
    ''' These views are declared without New and stay Nothing until code assigns them.
    ''' </summary>
    Private o_Day As Infragistics.Win.UltraWinSchedule.UltraDayView
    Private o_Mview As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti

    Private wl_TimeDetID As Long                    'holds the tmdid
    Private wl_EmpID As Long                        'holds emp

#End Region

#Region " Optional Attachments added "

    'Holds wether attachments need to be opened after insertion
    'This flag has been made under dispute so that ,attachments are not opened by default
    Private wb_OpAtt As Boolean

#End Region

End Class
