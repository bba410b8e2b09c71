' Holds the wizard's tab navigation and the Finish routine that turns its entries into database
' rows. Most text boxes take one item per line; blank lines are skipped and most names are cut to
' 100 characters. wp_Save opens one transaction on OTrans and fills odt_Employee with each new
' employee's id plus a seed id of 1. It then calls wp_AddHolidays, which sets wl_HlID, and
' wp_AddLeave, which reads odt_Employee. Both helpers rethrow failures, so wp_Save can roll back
' everything and keep the form open.
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Builds a weekly-off calendar for the chosen date range and writes one Holiday header row
    ''' plus one HolidayList row per matching date. The new header id is left in wl_HlID for
    ''' wp_Save, so this must run before employees are pointed at it.
    ''' </summary>
    Private Sub wp_AddHolidays()
        Try
            Dim ld_HolidayList As New DataTable
            Dim ld_Date_From As Date
            Dim ld_Date_To As Date
            Dim ll_Sunday As Long
            Dim ll_Monday As Long
            Dim ll_Tuesday As Long
            Dim ll_Wednesday As Long
            Dim ll_Thursday As Long
            Dim ll_Friday As Long
            Dim ll_Saturday As Long

            Dim ls_Sql As String
            Dim ldr_Data As DataRow
            Dim ldr_Temp As DataRow

            Dim ls_Date As String
            Dim ls_Name As String
            Dim ls_hlName As String

            Dim ll_DateCount As Long
            Dim ll_Count As Integer
            Dim ld_Dt As DataTable
            Dim ldr_Dt As DataRow

            ' Every row this method writes goes under one header with this fixed name.
            ls_hlName = "General List"

            ld_HolidayList.Columns.Add().ColumnName = "hllDate"
            ld_HolidayList.Columns("hllDate").DataType = GetType(Date)

            ld_HolidayList.Columns.Add().ColumnName = "hllName"
            ld_HolidayList.Columns("hllName").DataType = GetType(String)
            ld_HolidayList.Columns("hllName").DefaultValue = ""

            ld_Date_From = dtpFromDate.Value.Date
            ld_Date_To = dtpToDate.Value.Date
            ' The range includes both ends: From and To ten days apart give a DateDiff of 9, plus
            ' 1 makes 10 dates. If To is before From, the count is zero or less and no dates are
            ' generated.
            ll_DateCount = DateDiff(DateInterval.Day, ld_Date_From, ld_Date_To)
            ll_DateCount = ll_DateCount + 1

            ' Each checked box maps to the number Weekday returns for that day when Sunday is day
            ' 1 (Sunday 1 through Saturday 7). An unchecked day is 0, which Weekday never returns,
            ' so it can never match.
            If chkSunday.Checked = True Then
                ll_Sunday = 1
            Else
                ll_Sunday = 0
            End If

            If chkMonday.Checked = True Then
                ll_Monday = 2
            Else
                ll_Monday = 0
            End If

            If chkTuesday.Checked = True Then
                ll_Tuesday = 3
            Else
                ll_Tuesday = 0
            End If

            If chkWednesday.Checked = True Then
                ll_Wednesday = 4
            Else
                ll_Wednesday = 0
            End If

            If chkThursday.Checked = True Then
                ll_Thursday = 5
            Else
                ll_Thursday = 0
            End If

            If chkFriday.Checked = True Then
                ll_Friday = 6
            Else
                ll_Friday = 0
            End If

            If chkSaturday.Checked = True Then
                ll_Saturday = 7
            Else
                ll_Saturday = 0
            End If

            ld_Dt = New DataTable
            ld_Dt.Columns.Add().ColumnName = "Date"
            ld_Dt.Columns("Date").DataType = GetType(Date)

            ld_Dt.Columns.Add().ColumnName = "WeekDay"
            ld_Dt.Columns("WeekDay").DataType = GetType(Long)
            ld_Dt.Columns("WeekDay").DefaultValue = 0

            ' Fills a scratch table with every date in the range and its weekday number, e.g. a
            ' Wednesday gets 4.
            For ll_Count = 0 To ll_DateCount - 1
                ldr_Dt = ld_Dt.NewRow()
                ldr_Dt("Date") = ld_Date_From.AddDays(ll_Count)
                ldr_Dt("WeekDay") = Weekday(ldr_Dt("Date"), FirstDayOfWeek.Sunday)
                ld_Dt.Rows.Add(ldr_Dt)
            Next

            For Each ldr_Data In ld_Dt.Rows
                ' A date is kept if its weekday number equals any of the seven mapped values; with
                ' Monday and Friday checked, only dates numbered 2 or 6 pass.
                If ldr_Data("WeekDay") = ll_Sunday Or ldr_Data("WeekDay") = ll_Monday Or ldr_Data("WeekDay") = ll_Tuesday Or ldr_Data("WeekDay") = ll_Wednesday Or ldr_Data("WeekDay") = ll_Thursday Or ldr_Data("WeekDay") = ll_Friday Or ldr_Data("WeekDay") = ll_Saturday Then
                    ldr_Temp = ld_HolidayList.NewRow()
                    ldr_Temp("hllDate") = ldr_Data("Date")
                    ldr_Temp("hllName") = "Weekly off"
                    ld_HolidayList.Rows.Add(ldr_Temp)
                End If
            Next

            ' The header is inserted only when at least one date matched. Otherwise no rows are
            ' written and wl_HlID keeps whatever value it had.
            If ld_HolidayList.Rows.Count > 0 Then
                ls_Sql = "INSERT INTO Holiday(hlName,hlIsActive) VALUES('" & ls_hlName & "',1)"
                'Insert statement
                wl_HlID = OTrans.InsertStatement(ls_Sql)
            End If

            For Each ldr_Data In ld_HolidayList.Rows
                ' Dates go into the SQL as quoted yyyy-MM-dd text, and quotes in names are doubled
                ' so the literal stays closed.
                ls_Date = "'" & Format(ldr_Data("hllDate"), "yyyy-MM-dd") & "'"
                ls_Name = CStr(ldr_Data("hllName"))
                ls_Name = ls_Name.Replace("'", "''").ToString
                ' wl_HlID, the value returned by the header insert, is the parent id for every
                ' list row.
                ls_Sql = "INSERT INTO HolidayList(hlID,hllDate,hllName)VALUES(" & wl_HlID & "," & _
                                                                                  ls_Date & ",'" & _
                                                                                  ls_Name & "')"
                OTrans.InsertStatement(ls_Sql)
            Next
        Catch ex As Exception
            ' Rethrown so wp_Save's handler rolls back the whole transaction.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads "name,days" lines from txtLeave, inserts a Leave row for each, gives every employee in
    ''' odt_Employee that many days, then sets the same leave effective date on all employees.
    ''' odt_Employee must already be filled by wp_Save.
    ''' </summary>
    Private Sub wp_AddLeave()
        Try
            Dim ll_Days As Long
            Dim ldr_Data As DataRow
            Dim lSplit() As String
            Dim lrow() As String

            Dim i As Integer
            Dim j As Integer
            Dim ls_Sql As String
            Dim ll_Parent As Long
            Dim ls_Name As String = ""
            Dim ls_Line As String

            For i = 0 To txtLeave.Lines.Length - 1
                lrow = txtLeave.Lines
                ls_Line = lrow(i)
                If ls_Line <> "" Then
                    lSplit = ls_Line.Split(",")
                    ' Only lines with exactly one comma are used: "Sick,10" gives name "Sick" and
                    ' 10 days, while "Sick" or "A,1,2" is skipped without notice.
                    If lSplit.Length = 2 Then
                        For j = 0 To lSplit.Length - 1
                            ls_Name = lSplit(0)
                            ' The days text is converted to Long implicitly, so a non-numeric
                            ' value throws and the whole save is rolled back.
                            ll_Days = lSplit(1)
                        Next
                        ls_Sql = "INSERT INTO Leave(lvName,lvNeedsApproval,lvIncludeHoliday,lvNoOfDays,lvIsActive) VALUES('" & ls_Name.Replace("'", "''") & "'," & _
                                                                                                                            ClsValueParser.BooleanValue(True) & "," & _
                                                                                                                            "" & _
                                                                                                                            ClsValueParser.BooleanValue(True) & "," & _
                                                                                                                            ll_Days & ",1)"
                        ' The returned value is the parent id stored on each EmployeeLeave row.
                        ll_Parent = OTrans.InsertStatement(ls_Sql)
                        For Each ldr_Data In odt_Employee.Rows
                            ls_Sql = "INSERT INTO EmployeeLeave(empID,lvID,elvDays) VALUES(" & ldr_Data("empID") & ", " & ll_Parent & "," & ll_Days & ")"
                            OTrans.InsertStatement(ls_Sql)
                        Next
                    End If
                End If

            Next

            'Update Leave Effective date
            ls_Sql = "UPDATE Employee  SET empLeaveEffectiveDate = '" & Format(dtpEffectiveDate.Value.Date, "yyyy-MM-dd") & "'"
            ' The update has no WHERE clause, so it applies to every Employee row, including ones
            ' that existed before the wizard.
            OTrans.UpdateStatement(ls_Sql)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub btnPreviousNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousNew.Click
        wp_Previous_Lite()
    End Sub

    ''' <summary>
    ''' Tabs are identified by their caption text, so each tab's caption must stay unique. Going
    ''' back from the project tab only resets the buttons; going back from the thank-you tab also
    ''' returns to the project tab.
    ''' </summary>
    Private Sub wp_Previous_Lite()

        Try
            Dim ls_Tab As String

            ls_Tab = tcTTWizard.SelectedTab.Text
            If ls_Tab = tpProject.Text Then
                btnPreviousNew.Visible = False
                btnFinishNew.Visible = False
                btnNextNew.Visible = True
            ElseIf ls_Tab = tpThankyou.Text Then
                btnPreviousNew.Visible = False
                btnFinishNew.Visible = False
                btnNextNew.Visible = True
                tcTTWizard.SelectedTab = tpProject
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNextNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextNew.Click
        wp_Next_Lite()
    End Sub

    ''' <summary>
    ''' Moving from the introduction to the project tab leaves the buttons as they are. Leaving the
    ''' project tab shows Previous and Finish and hides Next, because the thank-you tab is the last
    ''' step. On the thank-you tab Next does nothing.
    ''' </summary>
    Private Sub wp_Next_Lite()
        Try
            Dim ls_Tab As String
            ls_Tab = tcTTWizard.SelectedTab.Text
            If ls_Tab = tpIntroduction.Text Then
                tcTTWizard.SelectedTab = tpProject
            ElseIf ls_Tab = tpProject.Text Then
                btnPreviousNew.Visible = True
                btnFinishNew.Visible = True
                btnNextNew.Visible = False
                tcTTWizard.SelectedTab = tpThankyou
            ElseIf ls_Tab = tpThankyou.Text Then

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnSkipNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipNew.Click
        ' Closes without writing anything.
        Me.Close()
    End Sub

    Private Sub btnFinishNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinishNew.Click
        wp_Save()
    End Sub

    ''' <summary>
    ''' Runs every wizard write inside one OTrans transaction. It commits, closes and opens the main
    ''' form only if every step succeeds; otherwise it rolls back and shows the message.
    ''' </summary>
    Private Sub wp_Save()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ll_Parent As Long
            Dim i As Integer
            Dim ls_Name As String
            Dim ls_Task As String
            Dim ls_Expense As String
            Dim ls_Sql As String
            Dim larr_Task() As String
            Dim larr_Expense() As String

            Dim ls_PM As String
            Dim larr_PM() As String

            Dim ldr_Data As DataRow
            Dim ldr_Ins As DataRow

            Dim ll_TimeSheetID As Long
            Dim ll_EmployeeID As Long

            ' This preset is only a starting value: the employee loop below overwrites
            ' ll_EmployeeID with each new employee's id. When edition is 8, the project rows
            ' therefore get 1 only if no employee lines were entered, otherwise the last inserted
            ' employee's id.
            If modLogin.lg_Edition = 8 Then
                ll_EmployeeID = 1
            End If

            ' The transaction must be open before the first insert so the rollback in the handler
            ' can undo every statement, including those from the helper methods.
            OTrans.BeginTransaction()

            ' The list starts with employee id 1, so the existing first employee is linked to
            ' projects, tasks and leave along with the new ones.
            odt_Employee = New DataTable

            odt_Employee.Columns.Add.ColumnName = "empID"
            odt_Employee.Columns.Item("empID").DataType = GetType(Long)
            odt_Employee.Columns.Item("empID").DefaultValue = 0

            ldr_Ins = odt_Employee.NewRow
            ldr_Ins("empID") = 1
            odt_Employee.Rows.Add(ldr_Ins)

            'insert employee
            Dim larr_employee() As String

            larr_employee = txtEmployee.Lines
            For i = 0 To larr_employee.Length - 1
                ls_Name = larr_employee(i).ToString
                If ls_Name <> "" Then
                    ls_Name = Mid(ls_Name, 1, 100)
                    Dim lslOne() As String
                    ' The login id is the first space-separated word, cut to 10 characters, and is
                    ' also used as the password. "Ann Lee" gets login and password "Ann"; a line
                    ' starting with a space gives an empty login.
                    lslOne = ls_Name.Split(" ")
                    Dim UserName As String = lslOne(0)
                    UserName = Mid(UserName, 1, 10)
                    ls_Sql = "INSERT INTO Employee(empName,empLoginID,empPassword,profID,empIsActive) " & _
                             "VALUES('" & ls_Name.Replace("'", "''") & "','" & _
                             UserName.Replace("'", "''") & "','" & _
                             UserName.Replace("'", "''") & "',8,1)"
                    ll_EmployeeID = OTrans.InsertStatement(ls_Sql)
                    ldr_Ins = odt_Employee.NewRow
                    ldr_Ins("empID") = ll_EmployeeID
                    odt_Employee.Rows.Add(ldr_Ins)
                End If
            Next

            If rbProject.Checked = True Then
                larr_PM = txtProject.Lines
                If modLogin.lg_Edition = 8 Then

                Else
                    ' The manager is found by display name, so the combo text must match an
                    ' empName exactly. That employee's ProfID is then set to a fixed value.
                    ls_Sql = "SELECT empID FROM Employee WHERE empName = '" & cboProjectManager.Text.Replace("'", "''") & "'"
                    ll_EmployeeID = OTrans.GetSingleValue(ls_Sql)
                    ls_Sql = "UPDATE Employee SET ProfID = 9 WHERE empID = " & ll_EmployeeID
                    OTrans.UpdateStatement(ls_Sql)
                End If
                For i = 0 To larr_PM.Length - 1
                    ls_PM = larr_PM(i).ToString
                    If ls_PM <> "" Then
                        ls_PM = Mid(ls_PM, 1, 100)
                        ls_Sql = "INSERT INTO Project(PMName,empID,PMIsActive) " & _
                                 "VALUES('" & ls_PM.Replace("'", "''") & "'," & _
                                 ll_EmployeeID & ",1)"
                        ll_Parent = OTrans.InsertStatement(ls_Sql)
                        ' Every listed employee except the project's own manager id gets an
                        ' EmployeeProject link to each new project.
                        For Each ldr_Data In odt_Employee.Rows
                            If ldr_Data("empID") <> ll_EmployeeID Then
                                ls_Sql = "INSERT INTO EmployeeProject(empID,pmID) VALUES(" & ldr_Data("empID") & ", " & ll_Parent & ")"
                                OTrans.InsertStatement(ls_Sql)
                            End If
                        Next
                    End If

                Next


            End If

            'add reporting manager if other than Personal edition
            If modLogin.lg_Edition <> 8 Then

                If cboRM.SelectedIndex <> -1 Then
                    ls_Sql = "SELECT empID FROM Employee WHERE empName = '" & cboRM.Text.Replace("'", "''") & "'"
                    ll_EmployeeID = OTrans.GetSingleValue(ls_Sql)
                    ' This update has no WHERE clause, so every Employee row, including the
                    ' manager's own, gets this reporting manager. Only the manager's ProfID is
                    ' changed next.
                    ls_Sql = "UPDATE Employee SET empReportingMngr_empID = " & ll_EmployeeID
                    OTrans.UpdateStatement(ls_Sql)

                    ls_Sql = "UPDATE Employee SET ProfID = 10 WHERE empID = " & ll_EmployeeID
                    OTrans.UpdateStatement(ls_Sql)
                End If

                'insert task
                larr_Task = txtTask.Lines
                For i = 0 To larr_Task.Length - 1
                    ls_Task = larr_Task(i).ToString
                    If ls_Task <> "" Then
                        ls_Task = Mid(ls_Task, 1, 100)
                        ls_Sql = "INSERT INTO Task(tsName,tsIsActive,tsFwdCapture,tsIncludeInWrkHrs) VALUES('" & _
                                 ls_Task.Replace("'", "''") & "'," & _
                                 ClsValueParser.BooleanValue(True) & "," & _
                                 " " & _
                                 ClsValueParser.BooleanValue(False) & "," & _
                                 ClsValueParser.BooleanValue(True) & ")"
                        ' Each new task id is linked to every employee in odt_Employee.
                        ll_TimeSheetID = OTrans.InsertStatement(ls_Sql)
                        For Each ldr_Data In odt_Employee.Rows
                            ls_Sql = "INSERT INTO EmployeeTask(empID,tsID) VALUES(" & ldr_Data("empID") & ", " & ll_TimeSheetID & ")"
                            OTrans.InsertStatement(ls_Sql)
                        Next
                    End If
                Next

                'insert expense
                larr_Expense = txtExpenseType.Lines
                For i = 0 To larr_Expense.Length - 1
                    ls_Expense = larr_Expense(i).ToString
                    If ls_Expense <> "" Then
                        ls_Expense = Mid(ls_Expense, 1, 100)
                        ' Expense types are stored as usrChild rows under the fixed parent id 4;
                        ' overtime reasons below use parent id 5 in the same table.
                        ls_Sql = "INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) VALUES(" & CStr(4) & ",'" & _
                             ls_Expense.Replace("'", "''") & "',1)"
                        OTrans.InsertStatement(ls_Sql)

                    End If
                Next

                ''insert Holidays
                wp_AddHolidays()

                ' This loop reads the wl_HlID value set by wp_AddHolidays, so it must stay after
                ' that call.
                For Each ldr_Data In odt_Employee.Rows
                    ls_Sql = "UPDATE Employee SET hlid = " & wl_HlID & "" & _
                             " WHERE empID = " & ldr_Data("empID") & ""
                    OTrans.UpdateStatement(ls_Sql)
                Next

                ''insert Leave
                wp_AddLeave()

                If rbCOT.Checked = True Then
                    ''update over time
                    Dim ll_OverTime As Long

                    'update over time
                    If Not IsNumeric(txtOTHours.Text) Then
                        ll_OverTime = 0
                    Else
                        ' Numeric text converts to Long by rounding, e.g. "7.5" becomes 8.
                        ' Non-numeric text gives 0. The value is then written to every Employee
                        ' row.
                        ll_OverTime = Trim(txtOTHours.Text.Replace("'", "''"))
                    End If

                    ls_Sql = "UPDATE Employee SET empbasehrs = " & ll_OverTime & ""
                    OTrans.UpdateStatement(ls_Sql)

                    Dim larrOR() As String
                    larrOR = txtOTReason.Lines
                    For i = 0 To larrOR.Length - 1
                        Dim lsOtReason As String
                        lsOtReason = larrOR(i).ToString
                        If lsOtReason <> "" Then
                            lsOtReason = Mid(lsOtReason, 1, 100)
                            ls_Sql = "INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) VALUES(" & CStr(5) & ",'" & _
                                 lsOtReason.Replace("'", "''") & "',1)"
                            OTrans.InsertStatement(ls_Sql)

                        End If
                    Next
                Else
                    ' Without the overtime option, every employee's base hours are set to 24.
                    ls_Sql = "UPDATE Employee SET empbasehrs = 24" ''Update max hour of baseworking hours
                    OTrans.UpdateStatement(ls_Sql)
                End If

                ''update back date entry
                If rbAllow.Checked = True Then
                    Dim ll_BackDataEntry As Long

                    ' Uses the same convert-or-zero pattern as the overtime hours. When rbAllow is
                    ' unchecked, the column is left untouched.
                    If Not IsNumeric(txtBDEntry.Text) Then
                        ll_BackDataEntry = 0
                    Else
                        ll_BackDataEntry = Trim(txtBDEntry.Text.Replace("'", "''"))
                    End If
                    ls_Sql = "UPDATE Employee SET empBackdtEntryDays = " & ll_BackDataEntry & ""
                    OTrans.UpdateStatement(ls_Sql)
                End If

                ''update Document Managment System path
                If txtDMSPath.Text <> "" Then
                    ' The path is saved in the settings row with sspID 2 and also copied into
                    ' DMSPath, so the running session uses it without reading it back.
                    ls_Sql = "UPDATE SystemSettingsChild  SET sscText1 = '" & txtDMSPath.Text.Replace("'", "''") & "' WHERE sspID = " & 2 & ""
                    OTrans.UpdateStatement(ls_Sql)
                    DMSPath = txtDMSPath.Text
                End If
            End If

            ' Closing and opening the main form happen only after a successful commit. Any earlier
            ' exception skips them and leaves the wizard open.
            OTrans.CommitTransaction()
            Me.Close()
            frmMainEnterprise.Show()
        Catch ex As Exception
            ' Undoes every statement since BeginTransaction, including those from wp_AddHolidays
            ' and wp_AddLeave.
            OTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Reached after both success and failure, so the wait cursor is always cleared.
        Me.Cursor = Cursors.Arrow
    End Sub


End Class
