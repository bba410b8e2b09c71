' Handles the main window's lifecycle and its user menu. On load it sets the caption and hides
' menu items according to lg_Edition, the system admin account (gl_EmpID = -1) and profile rights,
' and then it may show the popup form and the attachment item. Each menu click opens a child form
' inside ow_Main or this form. Most of these reuse one instance cached in a shared field and only
' focus it when it is already set, while the leave-request, expense-detail, project, work and
' employee screens are built fresh each time with a load mode. On close it may offer a backup,
' passes one of three randomly chosen addresses to wp_ProcessInfo according to edition and
' license, removes the temporary DMS folder and ends the application.
Imports Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once after the main form has closed. Every step sits in a single Try, so an exception
    ''' from the rights query, the backup, wp_ProcessInfo or the folder delete shows a message box
    ''' and skips the Application.Exit call at the end.
    ''' </summary>
    Private Sub frmMainEnterprise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim blnData As Boolean
        Dim intRandom As Integer
        Dim Instance As New System.Random

        Try
            ' Looks up the prCanView flag for module 55 under the current profile gl_ProfileID.
            ' Both numbers are concatenated directly into the SQL text.
            Dim strQuery As String = "SELECT prCanView FROM ProfileRights WHERE modID=" & 55 & " AND ProfID=" & gl_ProfileID

            ' The single returned value is converted to Boolean, and only a true value leads to
            ' the backup question.
            blnData = clsDataStore.Access.GetSingleValue(strQuery)
            If (blnData = True) Then
                Dim dialval As System.Windows.Forms.DialogResult
                ' Button2 (No) is the default, so pressing Enter declines the backup. Only an
                ' explicit Yes calls wp_BackUp, and it finishes before any of the steps below run.
                dialval = MessageBox.Show("Do you wish to take backup now ?", _
                                          "Backup Reminder", _
                                          System.Windows.Forms.MessageBoxButtons.YesNo, _
                                          System.Windows.Forms.MessageBoxIcon.Question, _
                                          System.Windows.Forms.MessageBoxDefaultButton.Button2)
                If (dialval = System.Windows.Forms.DialogResult.Yes) Then
                    Call wp_BackUp()
                End If
            End If
            ' The Lite edition takes its own branch before the license type is examined. It never
            ' reaches the temporary folder cleanup or the registration check further down.
            If lg_Edition = eLicenseEdition.TimeTracker_Lite Then
                ' Random.Next(1, 4) excludes its upper bound, so intRandom is 1, 2 or 3, each
                ' about a third of the time, and 3 falls into Case Else. For example, a draw of 2
                ' passes the second of the three addresses to wp_ProcessInfo.
                intRandom = Instance.Next(1, 4)
                Select Case intRandom
                    Case 1
                        ' The wait cursor is set just before wp_ProcessInfo and is not put back in
                        ' this handler, because the application exits afterwards.
                        Me.Cursor = Cursors.WaitCursor
                        Call wp_ProcessInfo("http://www.vendor.example/index.htm?Source=TimeTracker_Lite")

                    Case 2
                        Me.Cursor = Cursors.WaitCursor
                        Call wp_ProcessInfo("http://www.vendor.example/Time_Tracker/index.htm?Source=TimeTracker_Lite")

                    Case Else
                        Me.Cursor = Cursors.WaitCursor
                        Call wp_ProcessInfo("http://www.vendor.example/Software_Products/index.htm?Source=TimeTracker_Lite")
                End Select
            Else
                ' Full and free licenses share the same three addresses. Or evaluates both
                ' comparisons, which costs nothing here since each one only reads lg_LicenseType.
                If lg_LicenseType = eLicense_Type.Full_License Or lg_LicenseType = eLicense_Type.FreeEdition Then
                    intRandom = Instance.Next(1, 4)
                    Select Case intRandom
                        Case 1
                            Me.Cursor = Cursors.WaitCursor
                            ' Product_Edition is appended as text to the Source value, so the same
                            ' random choice gives a different query string for each edition.
                            Call wp_ProcessInfo("http://www.vendor.example/index.htm?Source=Time_Tracker_EXE_" & Product_Edition)

                        Case 2
                            Me.Cursor = Cursors.WaitCursor
                            Call wp_ProcessInfo("http://www.vendor.example/Time_Tracker/index.htm?Source=Time_Tracker_EXE_" & Product_Edition)

                        Case Else
                            Me.Cursor = Cursors.WaitCursor
                            Call wp_ProcessInfo("http://www.vendor.example/Software_Products/index.htm?Source=Time_Tracker_EXE_" & Product_Edition)
                    End Select
                End If
                ' A trial license reaches wp_ProcessInfo only when og_License.IsExpired is true;
                ' an unexpired trial goes straight on to the cleanup. This If is separate from the
                ' one above, so each license type is tested on its own.
                If lg_LicenseType = eLicense_Type.Trial_License Then
                    If (og_License.IsExpired) Then
                        intRandom = Instance.Next(1, 4)
                        Select Case intRandom
                            Case 1
                                Me.Cursor = Cursors.WaitCursor
                                ' Expired trials use the same three addresses as full licenses,
                                ' with an Exp_ segment placed before the edition in the Source
                                ' value.
                                Call wp_ProcessInfo("http://www.vendor.example/index.htm?Source=Time_Tracker_EXE_Exp_" & Product_Edition)

                            Case 2
                                Me.Cursor = Cursors.WaitCursor
                                Call wp_ProcessInfo("http://www.vendor.example/Time_Tracker/index.htm?Source=Time_Tracker_EXE_Exp_" & Product_Edition)

                            Case Else
                                Me.Cursor = Cursors.WaitCursor
                                Call wp_ProcessInfo("http://www.vendor.example/Software_Products/index.htm?Source=Time_Tracker_EXE_Exp_" & Product_Edition)
                        End Select
                    End If
                End If

                ''''''''''''''''''''''''''''''''''''''''''''
                'Clear the Temporary Files stored while Using the DMS

                If (IO.Directory.Exists(gs_TempDMSFolder)) Then
                    ' The True argument removes the folder along with all its files and
                    ' subfolders; without it, Delete throws on a non-empty folder. The Exists test
                    ' avoids an exception when no DMS files were ever created.
                    IO.Directory.Delete(gs_TempDMSFolder, True)
                End If

                ' The registration check runs only for registered copies. The return value of
                ' IsValid is discarded, so the call matters only for what it does inside
                ' og_License.
                If og_License.IsRegistered = True Then
                    og_License.IsValid() 'Check any tempering with txt file
                End If
            End If

            ' Ends the whole application, including any remaining forms, but only once every step
            ' above has succeeded.
            Application.Exit()

        Catch Exp As Exception
            ' Any failure is shown to the user, and the handler then returns without calling
            ' Application.Exit.
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the main window when it loads. The cursor goes back to the arrow after the Try
    ''' block, so it is restored even when an exception was caught.
    ''' </summary>
    Private Sub frmMainEnterprise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'System Admin User
            If (gl_EmpID = -1) Then
                ' An employee id of -1 marks the system admin, who has no employee name. The
                ' padded text shows in the caption as " [ sysadmin ]".
                gs_EmpName = " sysadmin "
                ' For Enterprise_WithPM the admin gains tsmCreateDatabase and loses tsmiData.
                ' Enterprise_WithoutPM and every other edition leave both items with whatever
                ' visibility they already have.
                Select Case lg_Edition
                    Case eLicenseEdition.TimeTracker_Enterprise_WithPM
                        tsmCreateDatabase.Visible = True
                        tsmiData.Visible = False
                    Case eLicenseEdition.TimeTracker_Enterprise_WithoutPM
                        'Do Nothing
                End Select
            End If

            'Set text in form caption
            If lg_Edition = eLicenseEdition.TimeTracker_Lite Then
                ' The Lite caption omits the employee name and edition. Every other edition shows
                ' both, in the form Product_Name - Product_Version Product_Edition [gs_EmpName].
                Me.Text = Product_Name & " Lite  - " & Product_Version & " (Free Edition) "
            Else
                Me.Text = Product_Name & " - " & Product_Version & " " & Product_Edition & " [" & gs_EmpName & "]"
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Hide the components on base of configuration
            If (gl_EmpID <> -1) Then
                ' Only ordinary users reach this block. The admin skips the hiding below, the
                ' rights check and the popup.
                Select Case lg_Edition
                    Case eLicenseEdition.TimeTracker_Lite
                        ' Lite hides these 26 items in one pass, and any item not listed keeps its
                        ' current visibility. Lite also skips the rights check and attachment step
                        ' below, so nothing later in this method shows them again.
                        tsmiSubmitTimesheet.Visible = False
                        tsmiForgotTimesheet.Visible = False
                        tsmiMyMIS.Visible = False
                        tsmiExpense.Visible = False
                        tsmiLeave.Visible = False
                        tsmiMyProfile.Visible = False
                        tsmiChangePassword.Visible = False
                        tsmiPendingTask.Visible = False
                        tsmiEntProjectMngr.Visible = False
                        tsmiReprtMngr.Visible = False
                        tsmiAdhocGroup.Visible = False
                        tsmiMEmployee.Visible = False
                        tsmiTask.Visible = False
                        tsmiSubTask.Visible = False
                        tsmiMWork.Visible = False
                        tsmiMHoliday.Visible = False
                        tsmiMLeave.Visible = False
                        tsmiMParameter.Visible = False
                        tsmiOrgTimesheet.Visible = False
                        tsmiOrgExpense.Visible = False
                        tsmiOrgLeave.Visible = False
                        tsmiOrgReports.Visible = False
                        tsmiProfileRights.Visible = False
                        tsmiIniSettings.Visible = False
                        tsmiRegisterTo.Visible = False
                        tsmiAttachment.Visible = False
                    Case eLicenseEdition.TimeTracker_Enterprise_WithPM
                        ' Enterprise_WithPM hides tsmiData for ordinary users as well, matching
                        ' the admin branch; Enterprise_WithoutPM leaves it alone.
                        Me.tsmiData.Visible = False
                End Select

                If lg_Edition = eLicenseEdition.TimeTracker_Lite Then
                    'Do nothing
                Else
                    ' The rights check receives the employee id and runs before the attachment
                    ' step. As a result, the DMSEnable test below has the last word on
                    ' tsmiAttachment.
                    Call modLogin.gp_CheckViewRights(gl_EmpID)

                    ' odt_Popup is tested only after wp_GetCntForPopup has run. The popup opens
                    ' inside ow_Main only when the table has at least one row; with zero rows
                    ' nothing is shown.
                    Call wp_GetCntForPopup()
                    If (odt_Popup.Rows.Count > 0) Then
                        ' frmPopup is used through its default form instance rather than a newly
                        ' created object.
                        frmPopup.MdiParent = ow_Main
                        frmPopup.Show()
                    End If

                    ' DMSEnable settles the attachment item both ways, showing or hiding it
                    ' regardless of what earlier steps set.
                    If (DMSEnable = True) Then
                        tsmiAttachment.Visible = True
                    Else
                        tsmiAttachment.Visible = False
                    End If
                End If
            End If

        Catch Exp As Exception
            ' The message box caption names the failing method, unlike the other handlers, which
            ' use the product name.
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "frmMain_Load()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the daily timesheet. objfrmTimeSheet caches a single instance: when it is Nothing a
    ''' new form is created inside ow_Main, and while it is set, later clicks only focus the
    ''' existing window.
    ''' </summary>
    Private Sub tsmiDTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDTimesheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmTimeSheet) = True) Then
                objfrmTimeSheet = New frmTimeSheet
                objfrmTimeSheet.MdiParent = ow_Main
                objfrmTimeSheet.Show()
            Else
                objfrmTimeSheet.Focus()
            End If
        Catch Exp As Exception
            ' Errors are shown and swallowed, and the cursor reset after the Try block still runs.
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Submitting a timesheet follows the same cache-or-focus pattern with objfrmSubmitTimesheet.
    ''' Whether that field is Nothing is the only thing deciding if a new form is built.
    ''' </summary>
    Private Sub tsmiSubmitTimesheet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSubmitTimesheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmSubmitTimesheet) = True) Then
                objfrmSubmitTimesheet = New frmSubmitTimesheet()
                objfrmSubmitTimesheet.MdiParent = ow_Main
                objfrmSubmitTimesheet.Show()
            Else
                objfrmSubmitTimesheet.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Leave requests are never cached. Each click builds a new frmRequestLeave parented to this
    ''' form (Me) rather than ow_Main, so repeated clicks open additional windows.
    ''' </summary>
    Private Sub tsmiLeaveRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeaveRequest.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmRequestLeave As New frmRequestLeave
            objfrmRequestLeave.MdiParent = Me
            ' The load mode is assigned before Show. tsmiAppLeave_Click opens the same form class
            ' with LoadLeaveFromLeaveManagementForApproveAndReject instead.
            objfrmRequestLeave.LoadRequestLeave = emum_FormLoad.LoadLeaveFromMainMenuForMyLeaves
            objfrmRequestLeave.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each click opens a new frmExpense in the MyExpenseFromMainMenuForMyLeaves mode.
    ''' tsmiPMExpDetails_Click reuses the class with ManageMyTeamExpense.
    ''' </summary>
    Private Sub tsmiExpenseDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExpenseDetail.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmExpense As New frmExpense
            objfrmExpense.MdiParent = Me
            objfrmExpense.LoadExpDetail = emum_FormLoad.MyExpenseFromMainMenuForMyLeaves
            objfrmExpense.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Expense submission is cached in objfrmSubmitExpense and only focused on later clicks while
    ''' that field is set.
    ''' </summary>
    Private Sub tsmiExpenseSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiExpenseSubmit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmSubmitExpense) = True) Then
                objfrmSubmitExpense = New frmSubmitExpense
                objfrmSubmitExpense.MdiParent = ow_Main
                objfrmSubmitExpense.Show()
            Else
                objfrmSubmitExpense.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The month view is cached in objfrmMonthview and is parented to ow_Main when it is first
    ''' created.
    ''' </summary>
    Private Sub tsmiMonthView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMonthView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmMonthview) = True) Then
                objfrmMonthview = New frmMonthView
                objfrmMonthview.MdiParent = ow_Main
                objfrmMonthview.Show()
            Else
                objfrmMonthview.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The forgot-timesheet request form is cached in objfrmForgotTimesheetRequest using the same
    ''' create-once, focus-afterwards rule.
    ''' </summary>
    Private Sub tsmiForgotTimesheet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiForgotTimesheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmForgotTimesheetRequest) = True) Then
                objfrmForgotTimesheetRequest = New frmForgotTimesheetRequest
                objfrmForgotTimesheetRequest.MdiParent = ow_Main
                objfrmForgotTimesheetRequest.Show()
            Else
                objfrmForgotTimesheetRequest.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The personal report form is cached in objfrmMyReport; a second click brings the existing
    ''' window forward instead of opening another.
    ''' </summary>
    Private Sub tsmiMyReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMyReport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmMyReport) = True) Then
                objfrmMyReport = New frmMyReport
                objfrmMyReport.MdiParent = ow_Main
                objfrmMyReport.Show()
            Else
                objfrmMyReport.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The MIS form is held in objfrmMyMIS and is created only when that field is Nothing.
    ''' </summary>
    Private Sub tsmiMyMIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMyMIS.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmMyMIS) = True) Then
                objfrmMyMIS = New frmMyMIS
                objfrmMyMIS.MdiParent = ow_Main
                objfrmMyMIS.Show()
            Else
                objfrmMyMIS.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The profile form is cached in objfrmMyProfile under ow_Main.
    ''' </summary>
    Private Sub tsmiMyProfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMyProfile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmMyProfile) = True) Then
                objfrmMyProfile = New frmMyProfile
                objfrmMyProfile.MdiParent = ow_Main
                objfrmMyProfile.Show()
            Else
                objfrmMyProfile.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The password form is cached in objfrmChangePassword, so it cannot be opened twice from this
    ''' menu while the field is set.
    ''' </summary>
    Private Sub tsmiChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiChangePassword.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmChangePassword) = True) Then
                objfrmChangePassword = New frmChangePassword
                objfrmChangePassword.MdiParent = ow_Main
                objfrmChangePassword.Show()
            Else
                objfrmChangePassword.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to tsmiPMTmsDetails. It caches a
    ''' frmPMTimesheetDetails in objfrmPMTimesheetDetail.
    ''' </summary>
    Private Sub tsmiAppTimesheet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPMTmsDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmPMTimesheetDetail) = True) Then
                objfrmPMTimesheetDetail = New frmPMTimesheetDetails
                objfrmPMTimesheetDetail.MdiParent = ow_Main
                objfrmPMTimesheetDetail.Show()
            Else
                objfrmPMTimesheetDetail.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The manager's month view is cached in objfrmPMMonthview, separate from the personal month
    ''' view field.
    ''' </summary>
    Private Sub tsmiPMMonthview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPMMonthview.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmPMMonthview) = True) Then
                objfrmPMMonthview = New frmPMMonthview
                objfrmPMMonthview.MdiParent = ow_Main
                objfrmPMMonthview.Show()
            Else
                objfrmPMMonthview.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Wired to tsmiPMLvDetails, this handler builds a new frmRequestLeave on every click in the
    ''' approve-and-reject mode, parented to this form.
    ''' </summary>
    Private Sub tsmiAppLeave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPMLvDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmRequestLeave As New frmRequestLeave
            objfrmRequestLeave.MdiParent = Me
            objfrmRequestLeave.LoadRequestLeave = emum_FormLoad.LoadLeaveFromLeaveManagementForApproveAndReject
            objfrmRequestLeave.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Team expenses open a fresh frmExpense each time in the ManageMyTeamExpense mode, so several
    ''' can be open at once.
    ''' </summary>
    Private Sub tsmiPMExpDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPMExpDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmExpense As New frmExpense
            objfrmExpense.MdiParent = Me
            objfrmExpense.LoadExpDetail = emum_FormLoad.ManageMyTeamExpense
            objfrmExpense.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Wired to tsmiPProject, this handler creates a new frmProject per click with
    ''' LoadProjectFromProjectMenu set before Show.
    ''' </summary>
    Private Sub tsmiProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPProject.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmProject As New frmProject
            objfrmProject.MdiParent = Me
            objfrmProject.LoadProject = emum_FormLoad.LoadProjectFromProjectMenu
            objfrmProject.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Wired to tsmiPWork, this handler creates a new frmWork per click in the LoadWorkFromWorkMenu
    ''' mode, parented to this form.
    ''' </summary>
    Private Sub tsmiWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPWork.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmWork As New frmWork
            objfrmWork.MdiParent = Me
            objfrmWork.LoadWork = emum_FormLoad.LoadWorkFromWorkMenu
            objfrmWork.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Wired to tsmiPEmployee, this handler creates a new frmEmployee per click in the
    ''' LoadEmployeeFromEmployeeMenu mode.
    ''' </summary>
    Private Sub tsmiEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmEmployee As New frmEmployee
            objfrmEmployee.MdiParent = Me
            objfrmEmployee.LoadEmployee = emum_FormLoad.LoadEmployeeFromEmployeeMenu
            objfrmEmployee.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The manager report is cached in objfrmPMReport and focused on later clicks.
    ''' </summary>
    Private Sub tsmiPMReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPMReport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmPMReport) = True) Then
                objfrmPMReport = New frmPMReport
                objfrmPMReport.MdiParent = ow_Main
                objfrmPMReport.Show()
            Else
                objfrmPMReport.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The manager MIS form is cached in objfrmPMMIS under ow_Main.
    ''' </summary>
    Private Sub tsmiPMMIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPMMIS.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmPMMIS) = True) Then
                objfrmPMMIS = New frmPMMIS
                objfrmPMMIS.MdiParent = ow_Main
                objfrmPMMIS.Show()
            Else
                objfrmPMMIS.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The reporting manager's timesheet details are cached in objfrmRMTimesheetDetail, a field
    ''' distinct from the project manager's one.
    ''' </summary>
    Private Sub tsmiRMTmsDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRMTmsDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If (IsNothing(objfrmRMTimesheetDetail) = True) Then
                objfrmRMTimesheetDetail = New frmRMTimesheetDetails
                objfrmRMTimesheetDetail.MdiParent = ow_Main
                objfrmRMTimesheetDetail.Show()
            Else
                objfrmRMTimesheetDetail.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Timesheet approval is cached in objfrmApproveTimesheet, so repeated clicks focus one window
    ''' instead of opening several.
    ''' </summary>
    Private Sub tsmiRMTmsApprove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRMTmsApprove.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If (IsNothing(objfrmApproveTimesheet) = True) Then
                objfrmApproveTimesheet = New frmApproveTimesheet
                objfrmApproveTimesheet.MdiParent = ow_Main
                objfrmApproveTimesheet.Show()
            Else
                objfrmApproveTimesheet.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Approval of forgotten timesheets is cached in objfrmApproveForgotTimesheet, and the cursor
    ''' is reset after the Try block as in every other handler here.
    ''' </summary>
    Private Sub tsmiRMTmsAppFrgtTms_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRMTmsAppFrgtTms.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If (IsNothing(objfrmApproveForgotTimesheet) = True) Then
                objfrmApproveForgotTimesheet = New frmApproveForgotTimesheet
                objfrmApproveForgotTimesheet.MdiParent = ow_Main
                objfrmApproveForgotTimesheet.Show()
            Else
                objfrmApproveForgotTimesheet.Focus()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
