Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Reporting Manager"
    ''' <summary>
    ''' Runs when leaving the employee page. Both manager combos are rebuilt from the current
    ''' employee lines, and they are cleared first so that going back and forth does not list each
    ''' name twice. Blank lines are skipped, so three names with a blank line between them give
    ''' three items in each combo. Only the typed names appear; the login user is not offered here.
    ''' </summary>
    Private Sub btnNextRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRM.Click
        Try
            Dim arrstrEmp As String()
            arrstrEmp = txtEmployee.Lines
            cboProjectManager.Items.Clear()
            cboRM.Items.Clear()

            For i As Integer = 0 To arrstrEmp.Length - 1 Step 1
                Dim strEmp As String
                strEmp = arrstrEmp(i).ToString
                If strEmp <> "" Then
                    cboRM.Items.Add(strEmp)
                    cboProjectManager.Items.Add(strEmp)
                End If
            Next
            ' The page changes only after both combos are filled, so the reporting manager page
            ' opens with the current names.
            tcTTWizard.SelectedTab = tpReportingManager
            ' Tooltips shown on the previous page are removed so they do not stay on screen over
            ' the new tab.
            ttToolTip.RemoveAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreEmp.Click
        Try
            tcTTWizard.SelectedTab = tpEmployee
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closing writes nothing, because every database write happens in btnFinish_Click. Each Close
    ''' button in the wizard behaves the same way.
    ''' </summary>
    Private Sub btnCloseEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseEmp.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Project"
    Private Sub btnNxtProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtProject.Click
        Try
            tcTTWizard.SelectedTab = tpProject
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreRM.Click
        Try
            ' For edition 8 going back skips the reporting manager page and returns to the
            ' introduction, since that edition never shows the page.
            Select Case lg_Edition
                Case 8
                    tcTTWizard.SelectedTab = tpIntroduction
                Case Else
                    tcTTWizard.SelectedTab = tpReportingManager
            End Select
            ttToolTip.RemoveAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClosePro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosePro.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Task"
    ''' <summary>
    ''' For edition 8 the wizard goes straight to the thank-you page, skipping the task, expense,
    ''' weekly-off, leave, overtime and backdated-entry pages.
    ''' </summary>
    Private Sub btnNxtTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtTask.Click
        Try
            'Despatch special senarios before moving on.
            Select Case lg_Edition
                'Individual
                Case 8
                    tcTTWizard.SelectedTab = tpThankyou
                Case Else
                    tcTTWizard.SelectedTab = tpTask
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreProject.Click
        Try
            tcTTWizard.SelectedTab = tpProject
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnCloseTsk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseTsk.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Expense"
    Private Sub btnNxtExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtExpense.Click
        Try
            tcTTWizard.SelectedTab = tpExpense
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnpreTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpreTask.Click
        Try
            tcTTWizard.SelectedTab = tpTask
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnCloseExpenseType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseExpenseType.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Weekly Off"
    Private Sub btnNextWeeklyOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextWeeklyOff.Click
        Try
            tcTTWizard.SelectedTab = tpWeeklyOff
            ttToolTip.RemoveAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreExpense.Click
        Try
            tcTTWizard.SelectedTab = tpExpense
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnCloseWO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseWO.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Leave"
    Private Sub btnNxtLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtLeave.Click
        Try
            ' For edition 8 this goes to the backdated-entry page rather than the leave page.
            Select Case lg_Edition
                Case 8
                    tcTTWizard.SelectedTab = tpBDEntry
                Case Else
                    tcTTWizard.SelectedTab = tpLeave
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreWO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreWO.Click
        Try
            tcTTWizard.SelectedTab = tpWeeklyOff
            ttToolTip.RemoveAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnLvClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLvClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Overtime"
    Private Sub btnNxtOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtOT.Click
        Try
            tcTTWizard.SelectedTab = tpOT
            ttToolTip.RemoveAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreLeave.Click
        Try
            tcTTWizard.SelectedTab = tpLeave
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnCloseOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseOT.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Backdated Entry"
    Private Sub btnNextBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextBD.Click
        Try
            tcTTWizard.SelectedTab = tpBDEntry
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreOT.Click
        Try
            tcTTWizard.SelectedTab = tpOT
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnCloseBDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseBDE.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "DMS"

    Private Sub btnNxtTU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtTU.Click
        Try
            ' Edition 8 goes to the thank-you page instead of the document path page.
            Select Case lg_Edition
                Case 8
                    tcTTWizard.SelectedTab = tpThankyou
                Case Else
                    tcTTWizard.SelectedTab = tpDMS
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreBD.Click
        Try
            ' Edition 8 goes back to the project page, matching its shorter forward path.
            Select Case lg_Edition
                Case 8
                    tcTTWizard.SelectedTab = tpProject
                Case Else
                    tcTTWizard.SelectedTab = tpDMS
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Writes everything entered in the wizard inside one transaction. Employees come first, then
    ''' projects. For editions other than 8 it then writes the reporting manager, tasks, expense
    ''' types, holidays, leave, overtime, backdated-entry days and the document path. Any exception
    ''' rolls the whole transaction back and shows the message, and the wizard stays open. Only a
    ''' full commit closes the wizard and opens the main form.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        ' The wait cursor is set back to the arrow after the Try block, whether the save succeeded
        ' or failed.
        Me.Cursor = Cursors.WaitCursor

        Try

            'Single user: the login user is the project manager.
            Dim lg_ID As Long
            Dim strSQL As String
            ' For edition 8 the project owner starts as empID 1, the same ID given to the login
            ' user below. Every employee insert overwrites lg_ID, so it is still 1 at the project
            ' step only when no employee line was entered.
            If lg_Edition = 8 Then
                lg_ID = 1
            End If

            ' Every statement below runs through OTrans, so all of them are committed or rolled
            ' back together.
            OTrans.BeginTransaction()

            'List to hold all the employees in order to create for the project manager task. 
            odt_Employee = New DataTable
            ' The column is added with a default name and then renamed. Its type and default are
            ' set while the table has no rows.
            With odt_Employee.Columns.Add()
                .ColumnName = "empID"
            End With
            odt_Employee.Columns("empID").DataType = GetType(Long)
            odt_Employee.Columns("empID").DefaultValue = 0

            'Add the login user to the list of employees.
            Dim odr_Emp As DataRow
            ' empID 1 is listed first, so the login user is given every task created below. The
            ' user also gets every project except those the user owns.
            odr_Emp = odt_Employee.NewRow
            odr_Emp.Item("empID") = 1
            odt_Employee.Rows.Add(odr_Emp)

            'Create the employees.
            Dim arrstrEmp As String()
            arrstrEmp = txtEmployee.Lines

            Dim strEmployee As String
            Dim arrstrEmpNameList As String()
            Dim strEmpLoginName As String
            For i As Integer = 0 To arrstrEmp.Length - 1 Step 1
                strEmployee = arrstrEmp(i).ToString
                If strEmployee <> "" Then
                    ' Names longer than 100 characters are cut to their first 100 characters.
                    strEmployee = Mid(strEmployee, 1, 100)
                    'First name as login name and password.
                    arrstrEmpNameList = strEmployee.Split(" ")
                    strEmpLoginName = arrstrEmpNameList(0)
                    ' The login name is cut to 10 characters and is also stored as the password.
                    strEmpLoginName = Mid(strEmpLoginName, 1, 10)

                    ' Single quotes are doubled so that a name containing an apostrophe is stored
                    ' as typed and does not end the SQL string early.
                    strSQL = "INSERT INTO Employee(empName,empLoginID,empPassword,profID,empIsActive) VALUES(" & _
                                "'" & strEmployee.Replace("'", "''") & "'," & _
                                 "'" & strEmpLoginName.Replace("'", "''") & "'," & _
                            "'" & strEmpLoginName.Replace("'", "''") & "'" & _
                                                  ",8" & _
                                                  ",1)"
                    ' The value returned by the insert is kept as the new employee's empID in
                    ' odt_Employee, for the project and task assignments below.
                    lg_ID = OTrans.InsertStatement(strSQL)

                    'List to hold all the employees in order to create for the project manager task.
                    'This will be used later to update the tasks.
                    odr_Emp = odt_Employee.NewRow
                    odr_Emp.Item("empID") = lg_ID
                    odt_Employee.Rows.Add(odr_Emp)
                End If
            Next

            'Create projects incase project selected.
            If rbProject.Checked = True Then
                Dim arrstrPro As String()
                arrstrPro = txtProject.Lines
                Dim lg_proID As Long
                Dim strProject As String
                If lg_Edition = 8 Then
                    'Single user is always a project manager also.
                Else
                    'Multiple user editions get the PM from a combo. 
                    strSQL = "SELECT empID FROM Employee WHERE empName = '" & cboProjectManager.Text.Replace("'", "''") & "'"
                    lg_ID = CLng(OTrans.GetSingleValue(strSQL))
                    'Set the employee to be a PM
                    strSQL = "UPDATE Employee SET ProfID = 9 WHERE empID = " & lg_ID
                    OTrans.UpdateStatement(strSQL)
                End If

                ' Each non-blank project line becomes one Project row owned by lg_ID, and every
                ' listed employee except that owner is linked to it.
                For i As Integer = 0 To arrstrPro.Length - 1 Step 1
                    strProject = arrstrPro(i).ToString
                    If strProject <> "" Then
                        strProject = Mid(strProject, 1, 100)
                        strSQL = "INSERT INTO Project(PMName,empID,PMIsActive) VALUES('" & strProject.Replace("'", "''") & _
                                 "'," & lg_ID & ",1)"
                        ' The new project's ID is kept so that each EmployeeProject row inserted
                        ' below points to this project.
                        lg_proID = OTrans.InsertStatement(strSQL)

                        'Assign project to all the users. 
                        Dim odr_Employee As DataRow
                        For Each odr_Employee In odt_Employee.Rows
                            'Project Manager is not assigned to the project as that is already set.
                            'The PM is setup in the project table itself. 
                            If odr_Employee.Item("empID") <> lg_ID Then
                                strSQL = "INSERT INTO EmployeeProject(empID,pmID) VALUES(" & odr_Employee.Item("empID") & ", " & lg_proID & ")"
                                OTrans.InsertStatement(strSQL)
                            End If
                        Next
                    End If
                Next
            End If

            'Single user never needs this information custmization.
            If lg_Edition = 8 Then
                'Nothing
            Else

                'If no reporting manager selected in wizard, leave it as it is.
                If cboRM.SelectedIndex <> -1 Then
                    strSQL = "SELECT empID FROM Employee WHERE empName = '" & cboRM.Text.Replace("'", "''") & "'"
                    lg_ID = CLng(OTrans.GetSingleValue(strSQL))
                    ' This statement has no WHERE clause, so every Employee row gets this manager,
                    ' including the manager's own row.
                    strSQL = "UPDATE Employee SET empReportingMngr_empID = " & lg_ID
                    OTrans.UpdateStatement(strSQL)

                    'Set the employee to be a RM also
                    strSQL = "UPDATE Employee SET ProfID = 10 WHERE empID = " & lg_ID
                    OTrans.UpdateStatement(strSQL)
                End If

                'Create tasks
                Dim arrstrTask As String()
                arrstrTask = txtTask.Lines
                Dim lg_tasID As Long
                Dim strTask As String
                For i As Integer = 0 To arrstrTask.Length - 1 Step 1
                    strTask = arrstrTask(i).ToString
                    If strTask <> "" Then
                        strTask = Mid(strTask, 1, 100)
                        ' Each task is inserted as active, without forward capture, and counted in
                        ' working hours. ClsValueParser.BooleanValue turns each flag into the
                        ' value written into the SQL.
                        strSQL = "INSERT INTO Task(tsName," & _
                                                  "tsIsActive," & _
                                                  "tsFwdCapture," & _
                                                  "tsIncludeInWrkHrs" & _
                                                  ") VALUES(" & _
                                                 "'" & strTask.Replace("'", "''") & "'," & _
                                                  ClsValueParser.BooleanValue(True) & "," & _
                                                  " " & _
                                                  ClsValueParser.BooleanValue(False) & "," & _
                                                  ClsValueParser.BooleanValue(True) & _
                                                  ")"
                        lg_tasID = OTrans.InsertStatement(strSQL)

                        'Assign task to all the users. 
                        Dim odr_Employee As DataRow
                        ' Unlike projects, every listed employee is linked to each task, including
                        ' the login user and the project manager.
                        For Each odr_Employee In odt_Employee.Rows
                            strSQL = "INSERT INTO EmployeeTask(empID,tsID) VALUES(" & odr_Employee.Item("empID") & ", " & lg_tasID & ")"
                            OTrans.InsertStatement(strSQL)
                        Next
                    End If

                Next

                Dim arrstrET As String()
                arrstrET = txtExpenseType.Lines
                Dim strET As String
                For i As Integer = 0 To arrstrET.Length - 1 Step 1
                    strET = arrstrET(i).ToString
                    If strET <> "" Then
                        strET = Mid(strET, 1, 100)
                        ' Expense types are stored as usrChild rows under parent 4. Overtime
                        ' reasons below use parent 5.
                        strSQL = "INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) VALUES(" & _
                                                       4 & _
                                                        ",'" & strET.Replace("'", "''") & "'" & _
                                                        ",1)"
                        OTrans.InsertStatement(strSQL)
                    End If
                Next

                wp_AddHolidays()

                ' Only employees in odt_Employee get the holiday list, which means the login user
                ' and the employees created here. wl_HlID is read after wp_AddHolidays has run.
                For Each odr_Employee As DataRow In odt_Employee.Rows
                    strSQL = ("UPDATE Employee SET hlid = " & wl_HlID & ("") & " WHERE empID = " & odr_Employee.Item("empID") & "")
                    OTrans.UpdateStatement(strSQL)
                Next

                wp_AddLeave()

                'OT
                If rbCOT.Checked = True Then
                    Dim lg_baseHours As Long
                    ' A non-numeric entry stores 0 base hours. A whole number such as 40 is stored
                    ' as typed.
                    If Not (IsNumeric(txtOTHours.Text)) Then
                        lg_baseHours = 0
                    Else
                        lg_baseHours = Trim(txtOTHours.Text.Replace("'", "''"))
                    End If
                    ' This statement has no WHERE clause, so every Employee row gets the same base
                    ' hours.
                    strSQL = "UPDATE Employee SET empbasehrs = " & lg_baseHours & ("")
                    OTrans.UpdateStatement(strSQL)

                    Dim arrstrOTR As String()
                    arrstrOTR = txtOTReason.Lines
                    Dim strOTR As String
                    For i As Integer = 0 To arrstrOTR.Length - 1 Step 1
                        strOTR = arrstrOTR(i).ToString
                        If strOTR <> "" Then
                            strOTR = Mid(strOTR, 1, 100)
                            strSQL = "INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) VALUES(" & _
                                                           5 & _
                                                            ",'" & strOTR.Replace("'", "''") & "'" & _
                                                            ",1)"
                            OTrans.InsertStatement(strSQL)
                        End If
                    Next
                Else
                    ' With the other overtime option chosen, every employee's base hours become 24
                    ' and no overtime reasons are written.
                    strSQL = "UPDATE Employee SET empbasehrs = 24"
                    OTrans.UpdateStatement(strSQL)
                End If

                'Backdated entry days
                If rbAllow.Checked = True Then
                    Dim lg_bdeDAys As Long
                    ' A non-numeric entry gives 0 days. This statement also updates every Employee
                    ' row.
                    If Not (IsNumeric(txtBDEntry.Text)) Then
                        lg_bdeDAys = 0
                    Else
                        lg_bdeDAys = Trim(txtBDEntry.Text.Replace("'", "''"))
                    End If
                    strSQL = "UPDATE Employee SET empBackdtEntryDays = " & lg_bdeDAys & ("")
                    OTrans.UpdateStatement(strSQL)
                End If

                'DMSPath
                If txtDMSPath.Text <> "" Then
                    strSQL = "UPDATE SystemSettingsChild  SET sscText1 = '" & txtDMSPath.Text.Replace("'", "''") & _
                             "' WHERE sspID = " & 2 & ""
                    OTrans.UpdateStatement(strSQL)
                    ' DMSPath is assigned here, before the commit below.
                    DMSPath = txtDMSPath.Text
                End If

            End If

            ' Nothing written above is kept until this commit. The wizard closes and the main form
            ' opens only after the commit succeeds.
            OTrans.CommitTransaction()
            Me.Close()
            frmMainEnterprise.Show()
        Catch ex As Exception
            ' Rolls back every insert and update made in this click, so a failure part way through
            ' leaves no partial setup in the database.
            OTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Disables the project text and the project manager combo while "no project" is chosen.
    ''' rbProject_CheckedChanged applies the same states when rbProject changes.
    ''' </summary>
    Private Sub rbNoProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNoProject.CheckedChanged
        Try
            If rbNoProject.Checked = True Then
                txtProject.Enabled = False
                cboProjectManager.Enabled = False
            Else
                txtProject.Enabled = True
                cboProjectManager.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub rbProject_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbProject.CheckedChanged
        Try
            If rbProject.Checked = True Then
                txtProject.Enabled = True
                cboProjectManager.Enabled = True
                ' Focus moves to the project list so that project names can be typed at once.
                txtProject.Focus()
            Else
                txtProject.Enabled = False
                cboProjectManager.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
