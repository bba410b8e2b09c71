' A partial Windows Forms form that implements ITransaction. This part holds the designer-created
' controls: buttons, text boxes, combo boxes, labels, two DataGridViews and Infragistics tab pages
' and a group box. It also holds the ID, flag and DataTable fields the rest of the class works
' with. The constructor must run InitializeComponent before any control field is used, and Dispose
' releases the component container.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent creates and lays out every control below, so until it returns each
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, which is the explicit Dispose path.
        ' The Nothing check covers a form whose designer never created the container.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form's own window resources are released either
        ' way.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses attach to whichever control is
    ''' currently assigned; replacing a control at runtime moves its handlers with it.
    ''' </summary>
    Friend WithEvents btnEmpTkDelete As System.Windows.Forms.Button
    Friend WithEvents btnEmpTkAdd As System.Windows.Forms.Button
    Friend WithEvents btnAdProDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdProAdd As System.Windows.Forms.Button
    Friend WithEvents btnAdEmpDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdEmpAdd As System.Windows.Forms.Button
    Friend WithEvents utpcLeave As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents dtpEffectiveDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents grdLeave As System.Windows.Forms.DataGridView
    Friend WithEvents btnLeaveDelete As System.Windows.Forms.Button
    Friend WithEvents btnLeaveAdd As System.Windows.Forms.Button
    Friend WithEvents btnLeaveEdit As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnRefreshPro As System.Windows.Forms.Button
    Friend WithEvents btnProfile As System.Windows.Forms.Button
    Friend WithEvents cboProfile As System.Windows.Forms.ComboBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblLoginID As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblAdhPro As System.Windows.Forms.Label
    Friend WithEvents lblAdhEmp As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents cboSRM As System.Windows.Forms.ComboBox
    Friend WithEvents cboSDesignation As System.Windows.Forms.ComboBox
    Friend WithEvents lblSRM As System.Windows.Forms.Label
    Friend WithEvents lblSDesignation As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOTCPH As System.Windows.Forms.Label
    Friend WithEvents txtOTCPH As System.Windows.Forms.TextBox
    Friend WithEvents btnRefreshHoliday As System.Windows.Forms.Button
    Friend WithEvents btnAddHoliday As System.Windows.Forms.Button
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblPMOf As System.Windows.Forms.Label
    Friend WithEvents grdPMOf As System.Windows.Forms.DataGridView
    Friend WithEvents lblAdditional As System.Windows.Forms.Label

#End Region

#Region "DECLARATION"

    'Member Variables
    Private wl_EmpID As Long
    ''' <summary>
    ''' Long fields start at 0 until code assigns an ID.
    ''' </summary>
    Private wl_HlID As Long

    'Database States flags.
    Private wb_Add As Boolean
    ''' <summary>
    ''' Booleans start False, so a new form has no add, modify or delete state set.
    ''' </summary>
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean

    'Others
    Private odt_Project As DataTable
    ''' <summary>
    ''' These tables stay Nothing until assigned, so any use before loading must allow for that.
    ''' </summary>
    Private odt_Task As DataTable
    Private odt_AhcPro As DataTable
    Private odt_AhcEmp As DataTable
    Private odt_EmpLeave As DataTable
    ''' <summary>
    ''' Unlike the tables above, this one is created with the form: it starts empty, with no columns
    ''' or rows, rather than Nothing.
    ''' </summary>
    Private odt_PMOf As New DataTable

    ''' <summary>
    ''' ws_Edition starts as Nothing, not an empty string.
    ''' </summary>
    Private wb_Flag As Boolean
    Private ws_Edition As String
    'Workgroup access details
    Private wl_ModID As Long
#End Region

End Class
