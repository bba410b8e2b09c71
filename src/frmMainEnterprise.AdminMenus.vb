' Menu click handlers of the main MDI form open child windows for request monitoring, ad hoc
' views, master data, organization views, administration and toolbar items. Two patterns recur:
' single-instance windows kept in form-level fields, which are created once and afterwards only
' focused, and throwaway windows built on every click with an integer load property set before
' Show. Most handlers show a wait cursor while they work and turn any exception into a critical
' message box, so a failure never escapes a menu click. The Exit item removes the temporary DMS
' folder before ending the application, and a private helper starts an external file or program
' through the Windows shell.
Imports System.IO


Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

#Region "Request Monitoring"

    ''' <summary>
    ''' The form-level field objfrmApproveExpense is filled only while it is Nothing; while it still
    ''' holds a reference, a later click focuses that window instead of building a second one.
    ''' </summary>
    Private Sub tsmiRMExpApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMExpApprove.Click
        ' The cursor changes before any construction, so a slow constructor or load shows
        ' feedback. The Catch below swallows every exception, so the reset to Arrow after End Try
        ' runs whether or not the window opened.
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmApproveExpense) Then
                objfrmApproveExpense = New frmApproveExpense

                ' The parent is ow_Main rather than Me. MdiParent has to be assigned before Show,
                ' otherwise the window first appears as a top-level form instead of inside the
                ' container.
                objfrmApproveExpense.MdiParent = ow_Main
                objfrmApproveExpense.Show()
            Else
                objfrmApproveExpense.Focus()
            End If
        Catch ex As Exception
            ' Construction, parenting and showing errors all end here as a critical box titled
            ' TimeTracker; nothing is rethrown, so the menu stays usable.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Unlike the single-instance handlers, a new frmRequestLeave is built on every click, so
    ''' repeated clicks open several independent windows.
    ''' </summary>
    Private Sub tsmiRMLvDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMLvDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FrmReqLve As New frmRequestLeave()
            FrmReqLve.MdiParent = Me
            ' The property is set before Show so it is in place when the form's Load code runs.
            ' The Organization leave entry opens this same form with 21 instead of 48, and that
            ' integer is the only difference between the two menu items.
            FrmReqLve.LoadRequestLeave = 48
            FrmReqLve.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' This handler follows the expense approval handler's pattern, but it is keyed on
    ''' objfrmApproveLeave.
    ''' </summary>
    Private Sub tsmiRMLvApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMLvApprove.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmApproveLeave) Then
                objfrmApproveLeave = New frmApproveLeave

                objfrmApproveLeave.MdiParent = ow_Main
                objfrmApproveLeave.Show()
            Else
                objfrmApproveLeave.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiRMMEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMMEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmEmpl As New frmEmployee()
            frmEmpl.MdiParent = Me
            ' The Master employee entry opens the same form with 28 instead of 49, so LoadEmployee
            ' is what separates the two entry points.
            frmEmpl.LoadEmployee = 49
            frmEmpl.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiRMTmsMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMTmsMonthview.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This is a single instance keyed on objfrmRMMonthview and parented to ow_Main.
            If IsNothing(objfrmRMMonthview) Then
                objfrmRMMonthview = New frmRMMonthview

                objfrmRMMonthview.MdiParent = ow_Main
                objfrmRMMonthview.Show()
            Else
                objfrmRMMonthview.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiRMExpDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMExpDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmExpense As New frmExpense()
            frmExpense.MdiParent = Me
            ' The Organization expense entry reuses frmExpense with 20 instead of 47.
            frmExpense.LoadExpDetail = 47
            frmExpense.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiRMReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMReport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The report and MIS windows under this menu are separate fields from the Organization
            ' report and MIS windows, so one of each can be open at the same time.
            If IsNothing(objfrmRMReport) Then
                objfrmRMReport = New frmRMReport

                objfrmRMReport.MdiParent = ow_Main
                objfrmRMReport.Show()
            Else
                objfrmRMReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiRMMIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRMMIS.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmRMMIS) Then
                objfrmRMMIS = New frmRMMIS

                objfrmRMMIS.MdiParent = ow_Main
                objfrmRMMIS.Show()
            Else
                objfrmRMMIS.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Adhoc"

    Private Sub tsmiAGTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAGTimesheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The ad hoc timesheet and month view windows are each held in their own field, so the
            ' two can be open together, but neither can be open twice.
            If IsNothing(objfrmAdhocTimeSheet) Then
                objfrmAdhocTimeSheet = New frmAdhocTimesheet

                objfrmAdhocTimeSheet.MdiParent = ow_Main
                objfrmAdhocTimeSheet.Show()
            Else
                objfrmAdhocTimeSheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiAGMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAGMonthview.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmAdhocMonthView) Then
                objfrmAdhocMonthView = New frmAdhocMonthView

                objfrmAdhocMonthView.MdiParent = ow_Main
                objfrmAdhocMonthView.Show()
            Else
                objfrmAdhocMonthView.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Master"

    Private Sub tsmiMParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMParameter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Unlike most single-instance windows here, the parameter window is parented to Me
            ' rather than ow_Main; the task, sub-task, leave and profile rights windows do the
            ' same.
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter

                objfrmParameter.MdiParent = Me
                objfrmParameter.Show()
            Else
                objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiMProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMProject.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A project window is created per click with LoadProject 13, so several project
            ' windows can coexist.
            Dim frmPrjt As New frmProject()
            frmPrjt.MdiParent = Me
            frmPrjt.LoadProject = 13
            frmPrjt.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiMWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMWork.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmWrk As New frmWork()
            frmWrk.MdiParent = Me
            ' The work window gets 14, set before Show like the other load properties.
            frmWrk.LoadWork = 14
            frmWrk.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The task and sub-task windows are tracked in separate fields, so one of each may be
            ' open at once.
            If IsNothing(objfrmTask) Then
                objfrmTask = New frmTask()
                objfrmTask.MdiParent = Me
                objfrmTask.Show()
            Else
                objfrmTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSubTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSubTask.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmSubTask) Then
                objfrmSubTask = New frmSubTask()
                objfrmSubTask.MdiParent = Me
                objfrmSubTask.Show()
            Else
                objfrmSubTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiMEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmEmpl As New frmEmployee()
            frmEmpl.MdiParent = Me
            ' LoadEmployee 28 here versus 49 under Request Monitoring is the only difference
            ' between the two employee entries.
            frmEmpl.LoadEmployee = 28
            frmEmpl.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiMLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMLeave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' While objfrmLeave holds a reference, a click focuses the existing leave master
            ' window instead of creating a second one.
            If IsNothing(objfrmLeave) Then
                objfrmLeave = New frmLeave()
                objfrmLeave.MdiParent = Me
                objfrmLeave.Show()
            Else
                objfrmLeave.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiMHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMHoliday.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmHoliday) Then
                objfrmHoliday = New frmHoliday

                ' The holiday window is the one Master entry that is parented to ow_Main instead
                ' of Me.
                objfrmHoliday.MdiParent = ow_Main
                objfrmHoliday.Show()
            Else
                objfrmHoliday.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Organization"

    Private Sub tsmiOrgTimesheetDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgTimesheetDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The organization timesheet and month view windows each have their own field and are
            ' both parented to ow_Main.
            If IsNothing(objfrmOrgTimesheet) Then
                objfrmOrgTimesheet = New frmOrganizationTimesheet

                objfrmOrgTimesheet.MdiParent = ow_Main
                objfrmOrgTimesheet.Show()
            Else
                objfrmOrgTimesheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiOrgTimesheetMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgTimesheetMonthview.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmOrgMonthview) Then
                objfrmOrgMonthview = New frmOrganizationMonthview

                objfrmOrgMonthview.MdiParent = ow_Main
                objfrmOrgMonthview.Show()
            Else
                objfrmOrgMonthview.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiOrgExpDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgExpDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmExpense As New frmExpense()
            frmExpense.MdiParent = Me
            ' This is the same frmExpense used under Request Monitoring, distinguished only by
            ' LoadExpDetail 20 instead of 47.
            frmExpense.LoadExpDetail = 20
            frmExpense.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiOrgLeaveDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgLeaveDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FrmReqLve As New frmRequestLeave()
            FrmReqLve.MdiParent = Me
            ' The value 21 is the organization-level counterpart of the 48 passed by the Request
            ' Monitoring leave entry.
            FrmReqLve.LoadRequestLeave = 21
            FrmReqLve.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Unlike its neighbours, this handler never changes the cursor, so no wait cursor appears
    ''' while the report window is constructed.
    ''' </summary>
    Private Sub tsmiOrgReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgReport.Click
        Try
            If IsNothing(objfrmOrgReports) Then
                objfrmOrgReports = New frmOrganizationReport
                objfrmOrgReports.MdiParent = ow_Main
                objfrmOrgReports.Show()
            Else
                objfrmOrgReports.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiOrgMIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgMIS.Click
        Try
            ' The MIS handler also skips the cursor change, and otherwise follows the
            ' single-instance pattern keyed on objfrmOrgMIS.
            If IsNothing(objfrmOrgMIS) Then
                objfrmOrgMIS = New frmOrganizationMIS
                objfrmOrgMIS.MdiParent = ow_Main
                objfrmOrgMIS.Show()
            Else
                objfrmOrgMIS.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Administration"

    Private Sub tsmiProfileRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProfileRights.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The profile rights window is a single instance parented to Me, so it opens inside
            ' this form's MDI area.
            If IsNothing(objfrmProfileRights) Then
                objfrmProfileRights = New frmProfileRights

                objfrmProfileRights.MdiParent = Me
                objfrmProfileRights.Show()
            Else
                objfrmProfileRights.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiIniSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiIniSettings.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The test is on objfrmMain, but the window that is shown or focused is
            ' go_ObjFrmAdmin.
            If IsNothing(objfrmMain) Then
                ' gp_EditionINISettings runs before the dialog appears, so whatever it prepares is
                ' in place when go_ObjFrmAdmin opens.
                gp_EditionINISettings()
                ' ShowDialog is modal and blocks until the dialog closes, so the cursor reset
                ' after End Try waits for the user to close it.
                go_ObjFrmAdmin.ShowDialog()
            Else
                go_ObjFrmAdmin.Focus()
            End If
        Catch ex As Exception
            ' The caption names this handler instead of TimeTracker, which sets its errors apart
            ' from the other menu items.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmINISettings_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Toolbar Masters"

    Private Sub tsmiRegisterTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRegisterTo.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' My.Forms.frmRegister refers to the project's default instance, which is created on
            ' first access and reused afterwards, so repeated clicks show the same window rather
            ' than new ones.
            My.Forms.frmRegister.MdiParent = ow_Main
            My.Forms.frmRegister.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiControlPanel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The control panel is held in objfrmControlPanel and parented to ow_Main, so it
            ' follows the same single-instance pattern as the monitoring windows.
            If IsNothing(objfrmControlPanel) Then
                objfrmControlPanel = New frmControlPanel

                objfrmControlPanel.MdiParent = ow_Main
                objfrmControlPanel.Show()
            Else
                objfrmControlPanel.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        Try
            ' The folder is deleted with everything inside it, and the Exists check stops a
            ' missing folder from raising an error. If the delete throws, for instance because
            ' a file in the folder is still open, the message shows and Application.Exit below
            ' still runs.
            If Directory.Exists(gs_TempDMSFolder) Then Directory.Delete(gs_TempDMSFolder, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Application.Exit sits outside the Try, so the process is asked to end even when the
        ' folder could not be removed.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' The file or program named by ProcessName is started through the shell and the Process object
    ''' is released at once; the caller gets no handle back and cannot wait for the program to
    ''' finish.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim wp_Process As New Process()
            Dim wp_ProcessStartInfo As New ProcessStartInfo()

            wp_ProcessStartInfo.FileName = ProcessName
            ' With UseShellExecute True, FileName may be a document or other file type opened by
            ' its associated program, not only an executable.
            wp_ProcessStartInfo.UseShellExecute = True
            ' Maximized is a request passed to the started program, which may ignore it.
            wp_ProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            wp_Process.StartInfo = wp_ProcessStartInfo
            wp_Process.Start()
            ' Dispose only releases this Process object's resources; the started program keeps
            ' running.
            wp_Process.Dispose()
            wp_ProcessStartInfo = Nothing
        Catch ex As Exception
            ' A start failure, such as a file that cannot be found, is shown with a caption naming
            ' this helper, and nothing is returned to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_ProcessInfo()")
        End Try
    End Sub
#End Region

End Class
