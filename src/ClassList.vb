' Defines a common contract for data-entry forms and holds application-wide state. IMaster and
' ITransaction declare the same add, edit, delete, fill, retrieve, clear and validate members, so
' both kinds of form can be driven through one set of calls while remaining separate types. The
' ObjectForm module keeps the current employee's id, name and profile id, a dialog flag, a date
' value, and one public slot for each form type, so any code in the project can read or replace
' them.
Imports GalbetiaKey
Imports Microsoft.VisualBasic
Imports System
Imports System.Reflection
''' <summary>
''' A class implementing this is handled through the same seven members as an ITransaction one; the
''' two interfaces differ only as types, so the interface a form implements decides which variable
''' type can hold it.
''' </summary>
Public Interface IMaster
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill()
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface
Public Interface ITransaction
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill()
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface

Module ObjectForm

    ''' <summary>
    ''' Module fields live for the whole process and start at zero, so an id that was never set
    ''' reads as 0 and not as missing.
    ''' </summary>
    Public gl_EmpID As Long
    Public gl_ProfileID As Long
    ' The profile id the forms' rights checks skip: they all compare gl_ProfileID with -1.
    Public Enum EnumProfile
        Administrator = -1
    End Enum
    Public gs_EmpName As String
    'USED TO CANCEL FORM PROCESS WHILE DIALOGE BOX IS OPEN
    Public gs_Dialog As String
    ''' <summary>
    ''' Assigning Nothing to a Date gives its default value, Date.MinValue, not a null, so an unset
    ''' value has to be recognised by comparing with that default.
    ''' </summary>
    Public gdt_SQLDate As Date = Nothing

    ''' <summary>
    ''' Each form field here starts as Nothing until an instance is assigned, so code that reads one
    ''' must allow for that.
    ''' </summary>
    Public objfrmMain As frmMain
    'organization side forms
    Public objfrmParameter As frmParameter
    Public objfrmProject As frmProject
    Public objfrmWork As frmWork
    Public objfrmTask As frmTask
    Public objfrmSubTask As frmSubTask

    Public objfrmEmployee As frmEmployee
    Public objfrmDesignation As frmDesignation
    Public objfrmEmpProject As frmEmpProject
    Public objfrmEmpTask As frmEmpTask

    Public objfrmAhcProject As frmAdhProject
    Public objfrmAhcEmployee As frmAdhEmployee

    Public objfrmHoliday As frmHoliday
    Public objfrmLeave As frmLeave


    Public objfrmProfileRights As frmProfileRights

    Public objfrmReports As frmReports
    Public objfrmMyReports As frmMyReports
    Public objfrmTimeSheet As frmTimeSheet
    Public objfrmTimeDetails As frmTimeDetails

    Public objfrmMonthview As frmMonthView
    Public objfrmChangePassword As frmChangePassword
    Public objfrmregisterTo As frmRegistertTo
    Public objfrmINISettings As frmINISettings

    Public objfrmProTimesheet As frmProjectTimesheet
    Public objfrmProMonthView As frmProjectMonthview
    Public objfrmAdhocTimeSheet As frmAdhocTimesheet
    Public objfrmAdhocMonthView As frmAdhocMonthView

    '2013-06-26
    Public objfrmsplash As frmSplash
    Public ObjLicence As frmLicence
    Public objfrmMyEmployee As frmMyEmployee
    Public ObjFrmLkey As Lkey

    'Employee login forms
    Public objfrmSubmitTimesheet As frmSubmitTimesheet
    Public objfrmApproveTimesheet As frmApproveTimesheet
    Public objfrmRequestLeave As frmRequestLeave
    Public objfrmApproveLeave As frmApproveLeave
    Public objfrmExpense As frmExpense
    Public objfrmSubmitExpense As frmSubmitExpense
    Public objfrmApproveExpense As frmApproveExpense
    Public objfrmDailyTimesheet As frmDailyTimesheet
    Public objfrmForgotTimesheetRequest As frmForgotTimesheetRequest
    Public objfrmApproveForgotTimesheet As frmApproveForgotTimesheet

    Public objfrmMyReport As frmMyReport
    Public objfrmMyMIS As frmMyMIS
    Public objfrmMyProfile As frmMyProfile

    Public objfrmPMTimesheetDetail As frmPMTimesheetDetails
    Public objfrmPMMonthview As frmPMMonthview

    Public objfrmPMReport As frmPMReport
    Public objfrmPMMIS As frmPMMIS

    Public objfrmRMTimesheetDetail As frmRMTimesheetDetails
    Public objfrmRMMonthview As frmRMMonthview

    Public objfrmRMReport As frmRMReport
    Public objfrmRMMIS As frmRMMIS
    Public objfrmOrgReports As frmOrganizationReport
    Public objfrmOrgMIS As frmOrganizationMIS

    Public objfrmOrgTimesheet As frmOrganizationTimesheet
    Public objfrmOrgMonthview As frmOrganizationMonthview


    Public objfrmControlPanel As frmControlPanel
    '2014-03-13
    Public objfrmPopup As frmPopup
    '2014-11-26
    Public objfrmWizard As frmWizard



End Module
