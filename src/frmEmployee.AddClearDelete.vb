Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Adds a new employee in four stages. It checks the user licence limit, reads and escapes
    ''' every form field into SQL literals, and rejects a login ID already in use. It then inserts
    ''' the Employee row and its project, task, ad hoc and leave rows in one transaction. On success
    ''' the form is cleared and refilled; on any exception the transaction is rolled back and the
    ''' message shown.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim od_CstPHR As Double
        Dim ol_BckDays As Long
        Dim ol_EmpID As Long
        Dim ol_LicenseNoOf As Integer = 0
        Dim ol_UsersNoOf As Integer = 0

        Dim clsTran As New clsDataStore.Access.Transaction
        Dim ol_Row As DataRow
        Dim oc_DtJoin, oc_DtLev, oc_DtEff, oc_txtAdd, oc_txtName, oc_txtEMail, oc_txtRemarks, oc_LogIN, oc_Passwd, oc_LOB, oc_LOC, oc_CC, oc_txtMblNo, oc_txtTelNo As String
        Dim ol_ResID As Long
        Dim ol_ProfID As Long
        Try
            Dim oc_maxLimit As String

            ' Only non-trial licences are limited. Active employees are counted and compared with
            ' og_License.NoOfUsers: with 10 licensed users and 10 active employees the count
            ' reaches the limit and the add is refused, even when the new employee would be saved
            ' as inactive.
            If lg_LicenseType <> eLogin.Trial Then
                oc_maxLimit = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)

                ol_UsersNoOf = clsDataStore.Access.GetSingleValue(oc_maxLimit)

                ol_LicenseNoOf = CInt(og_License.NoOfUsers)

                If ol_UsersNoOf >= ol_LicenseNoOf Then
                    MsgBox("You have reached the maximum limit of " & ol_LicenseNoOf & " user license." & vbCrLf & "To buy additional user license kindly contact Fabrikam Systems.", MsgBoxStyle.Critical, "TimeTracker")
                    Exit Sub
                End If
            End If

            Dim od_Join As Date
            Dim ol_ResMngrID As Long

            ' Each text field follows the same pattern: it is trimmed, and every single quote is
            ' doubled so it can sit inside a quoted SQL literal, so O'Neil becomes O''Neil. Blank
            ' input becomes an empty string.
            If Trim(txtEmpName.Text) = "" Then
                oc_txtName = ""
            Else
                oc_txtName = Trim(txtEmpName.Text.Replace("'", "''"))
            End If
            If Trim(txtEmpAddress.Text) = "" Then
                oc_txtAdd = ""
            Else
                oc_txtAdd = Trim(txtEmpAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtEmpTelephoneNo.Text) = "" Then
                oc_txtTelNo = ""
            Else
                oc_txtTelNo = Trim(txtEmpTelephoneNo.Text.Replace("'", "''"))
            End If
            If Trim(txtEmpMobileNo.Text) = "" Then
                oc_txtMblNo = ""
            Else
                oc_txtMblNo = Trim(txtEmpMobileNo.Text.Replace("'", "''"))
            End If
            If Trim(txtEmpEMail.Text) = "" Then
                oc_txtEMail = ""
            Else
                oc_txtEMail = Trim(txtEmpEMail.Text.Replace("'", "''"))
            End If
            ' ol_EmpID here holds the selected designation value, which is written to
            ' empDesig_usrcID; with no selection it becomes 0. The same 0 default applies to the
            ' reporting manager, leaving reason, profile and cboHldLst values below.
            If IsNothing(cboDesignation.SelectedValue) Then
                ol_EmpID = 0
            Else
                ol_EmpID = CLng(cboDesignation.SelectedValue)
            End If

            If IsNothing(cboReportingManager.SelectedValue) Then
                ol_ResMngrID = 0
            Else
                ol_ResMngrID = CLng(cboReportingManager.SelectedValue)
            End If

            ' Join and effective dates are sent as quoted yyyy-MM-dd literals with the time part
            ' dropped, so the text does not depend on the user's regional date format.
            oc_DtJoin = "'" & Format(dtpJoinDate.Value.Date, "yyyy-MM-dd") & "'"

            oc_DtEff = "'" & Format(dtpEffectiveDate.Value.Date, "yyyy-MM-dd") & "'"

            ' An unchecked leave date is written as the bare keyword NULL, without quotes, so the
            ' column stays empty rather than receiving the date shown in the picker.
            If dtpLeaveDate.Checked = False Then
                oc_DtLev = "NULL"
            Else
                oc_DtLev = "'" & Format(dtpLeaveDate.Value.Date, "yyyy-MM-dd") & "'"
            End If

            If IsNothing(cboLeavingReason.SelectedValue) Then
                ol_ResID = 0
            Else
                ol_ResID = CLng(cboLeavingReason.SelectedValue)
            End If

            If Trim(txtRemarks.Text) = "" Then
                oc_txtRemarks = ""
            Else
                oc_txtRemarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If Trim(txtLogin.Text) = "" Then
                oc_LogIN = ""
            Else
                oc_LogIN = Trim(txtLogin.Text.Replace("'", "''"))
            End If

            If Trim(txtPassword.Text) = "" Then
                oc_Passwd = ""
            Else
                oc_Passwd = Trim(txtPassword.Text.Replace("'", "''"))
            End If
            If IsNothing(cboProfile.SelectedValue) Then
                ol_ProfID = 0
            Else
                ol_ProfID = CLng(cboProfile.SelectedValue)
            End If

            Dim ol_HldID As Long
            If IsNothing(cboHldLst.SelectedValue) Then
                ol_HldID = 0
            Else
                ol_HldID = CLng(cboHldLst.SelectedValue)
            End If

            ' A non-numeric cost is stored as 0; otherwise it is rounded to two places, so 12.3456
            ' becomes 12.35. Parsing follows the current culture, while the INSERT writes the
            ' value with InvariantCulture so the decimal separator is always a point.
            If IsNumeric(txtCost.Text) = False Then
                od_CstPHR = 0
            Else
                od_CstPHR = Math.Round(CDbl(txtCost.Text), 2)
            End If
            Dim od_OTCost As Double
            If IsNumeric(txtOTCPH.Text) = False Then
                od_OTCost = 0
            Else
                od_OTCost = Math.Round(CDbl(txtOTCPH.Text), 2)
            End If

            ' A blank LOB, LOC or CC is assigned the number 0, which converts to the string "0"
            ' and is saved as '0' rather than as an empty string.
            If Trim(txtLOB.Text) = "" Then
                oc_LOB = 0
            Else
                oc_LOB = Trim(txtLOB.Text.Replace("'", "''"))
            End If

            If Trim(txtLOC.Text) = "" Then
                oc_LOC = 0
            Else
                oc_LOC = Trim(txtLOC.Text.Replace("'", "''"))
            End If

            If Trim(txtCC.Text) = "" Then
                oc_CC = 0
            Else
                oc_CC = Trim(txtCC.Text.Replace("'", "''"))
            End If

            Dim od_BsHr As Double
            ' Base hours and back-dated entry days are converted implicitly from the trimmed text
            ' after IsNumeric accepts it; a fractional value assigned to the Long ol_BckDays is
            ' rounded, so "2.6" becomes 3.
            If IsNumeric(txtBaseHrs.Text) = False Then
                od_BsHr = 0
            Else
                od_BsHr = Trim(txtBaseHrs.Text.Replace("'", "''"))
            End If

            If IsNumeric(txtBDED.Text) = False Then
                ol_BckDays = 0
            Else
                ol_BckDays = Trim(txtBDED.Text.Replace("'", "''"))
            End If
            ' The duplicate check runs before the transaction starts. On a clash the error icon is
            ' set on txtLogin, the Login Details tab is selected and the method leaves without
            ' writing anything. A blank login skips the check.
            If txtLogin.Text <> "" Then
                If wf_CheckLoginIdExist("SELECT empID FROM Employee WHERE empLoginID ='" & Trim(txtLogin.Text.Replace("'", "''")) & "'") = True Then
                    epEmployee.SetError(txtLogin, "Login ID already exist")
                    utcEmployee.Tabs("Login Details").Selected = True
                    txtLogin.Focus()
                    Exit Sub
                Else
                    epEmployee.SetError(txtLogin, "")
                End If
            End If

            ' From here all writes share clsTran, so they are committed or rolled back together.
            clsTran.BeginTransaction()

            ' The value returned by InsertStatement is stored in wl_EmpID and used as the empID of
            ' every child row inserted below. chkIsActive.CheckState concatenates as its numeric
            ' value, so Checked is saved as '1' and Unchecked as '0'.
            wl_EmpID = clsTran.InsertStatement("INSERT INTO  Employee(" & _
                        "empName" & _
                        ",empAddress" & _
                        ",empTelNo" & _
                        ",empMobileNo" & _
                        ", empEmail" & _
                        ",empDesig_usrcID" & _
                        ",empJoinDate" & _
                        ",empLeaveDate" & _
                        ", empLeaveReason_usrcID" & _
                        ",empNotes" & _
                        ",empLoginID" & _
                        ", empPassword" & _
                        ",profID" & _
                        ",empCostPerHr" & _
                        ",empLOB" & _
                        ",empLOC" & _
                        ", empCC" & _
                        ",empBaseHrs" & _
                        ",empBackdtEntryDays" & _
                        ", empReportingMngr_empID" & _
                        ",hlID" & _
                        ",empLeaveEffectiveDate" & _
            ",empOTCostPerHr" & _
                        ",empIsActive) VALUES ('" & oc_txtName & "','" & oc_txtAdd & "','" & oc_txtTelNo & "','" & oc_txtMblNo & "','" & oc_txtEMail & "'," & ol_EmpID & "," & oc_DtJoin & "," & oc_DtLev & "," & ol_ResID & ",'" & oc_txtRemarks & "','" & oc_LogIN & "','" & oc_Passwd & "'," & ol_ProfID & "," & od_CstPHR.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & oc_LOB & "','" & oc_LOC & "','" & oc_CC & "'," & od_BsHr.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & ol_BckDays & "," & ol_ResMngrID & "," & ol_HldID & "," & oc_DtEff & "," & od_OTCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & chkIsActive.CheckState & "')")

            ' Each grid table may hold rows flagged IsDeleted. Only unflagged rows are inserted,
            ' because nothing for this employee exists yet that could be deleted.
            For Each ol_Row In odt_Project.Rows
                If ol_Row("IsDeleted") = False Then
                    clsTran.InsertStatement("INSERT INTO  EmployeeProject(empID,pmID) VALUES (" & wl_EmpID & "," & ol_Row("PMID") & ")")
                End If
            Next

            For Each ol_Row In odt_Task.Rows
                If ol_Row("IsDeleted") = False Then
                    clsTran.InsertStatement("INSERT INTO  EmployeeTask(tsID,empID) VALUES (" & ol_Row("TSID") & "," & wl_EmpID & ")")
                End If
            Next

            For Each ol_Row In odt_AhcPro.Rows
                If ol_Row("IsDeleted") = False Then
                    clsTran.InsertStatement("INSERT INTO  AdhocProjectEmployee(empID,pmID) VALUES (" & wl_EmpID & "," & ol_Row("PMID") & ")")
                End If
            Next

            ' In AdhocEmployee the new employee is written as the reporting manager, and each
            ' row's EmpID as the employee being reported on.
            For Each ol_Row In odt_AhcEmp.Rows
                If ol_Row("IsDeleted") = False Then
                    clsTran.InsertStatement("INSERT INTO  AdhocEmployee(ateReportingMngr_EmpID,empID) VALUES(" & wl_EmpID & "," & ol_Row("EmpID") & ")")
                End If
            Next

            For Each ol_Row In odt_EmpLeave.Rows
                If ol_Row("IsDeleted") = False Then
                    clsTran.InsertStatement("INSERT INTO EmployeeLeave(empID,lvID,elvDays) VALUES(" & wl_EmpID & "," & "" & ol_Row("lvID") & "," & ol_Row("elvDays") & ")")
                End If
            Next

            ' The commit is reached only after every child insert has succeeded. wp_Clear then
            ' resets wl_EmpID to 0 and empties the grid tables before wp_Fill reloads.
            clsTran.CommitTransaction()

            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

            wp_Clear()
            wp_Fill()
        Catch ex As Exception
            ' Any exception from parsing or SQL undoes every insert made in this call.
            clsTran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            clsTran = Nothing
            ol_Row = Nothing
            oc_txtName = Nothing
            oc_txtAdd = Nothing
            oc_txtTelNo = Nothing
            oc_txtMblNo = Nothing
            oc_txtEMail = Nothing
            ol_EmpID = Nothing
            oc_DtJoin = Nothing
            oc_DtLev = Nothing
            ol_ResID = Nothing
            oc_txtRemarks = Nothing
            oc_LogIN = Nothing
            oc_Passwd = Nothing
            ol_ProfID = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form to a blank new-employee state. wl_EmpID returns to 0, which wp_Delete reads
    ''' as no employee selected. Base hours default to 24; join, effective and leave dates are set
    ''' to today with the leave date unchecked; and the active box is checked.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_EmpID = 0
            txtEmpName.Text = ""
            lblEmp.Text = ""

            txtEmpAddress.Text = ""
            txtEmpTelephoneNo.Text = ""
            txtEmpMobileNo.Text = ""
            txtEmpEMail.Text = ""
            txtRemarks.Text = ""
            txtLogin.Text = ""
            txtPassword.Text = ""
            txtCost.Text = ""
            txtOTCPH.Text = ""
            txtLOB.Text = ""
            txtLOC.Text = ""
            txtCC.Text = ""
            txtBaseHrs.Text = "24"
            txtBDED.Text = ""
            dtpJoinDate.Value = Today
            dtpEffectiveDate.Value = Today
            dtpLeaveDate.Value = Today
            dtpLeaveDate.Checked = False
            cboDesignation.ResetText()
            chkIsActive.CheckState = CheckState.Checked
            ' SelectedIndex is set to -1 only when the combo has items; ResetText clears any typed
            ' text first.
            If cboDesignation.Items.Count > 0 Then cboDesignation.SelectedIndex = -1
            If cboReportingManager.Items.Count > 0 Then cboReportingManager.SelectedIndex = -1
            cboLeavingReason.ResetText()
            If cboLeavingReason.Items.Count > 0 Then cboLeavingReason.SelectedIndex = -1
            ' The leaving reason combo stays disabled in a blank form.
            cboLeavingReason.Enabled = False
            If cboHldLst.Items.Count > 0 Then cboHldLst.SelectedIndex = -1
            cboProfile.ResetText()
            If cboProfile.Items.Count > 0 Then cboProfile.SelectedIndex = -1

            ' Clearing the six DataTables removes every row, including rows flagged IsDeleted, so
            ' nothing from a previous employee carries into the next save.
            odt_AhcEmp.Clear()
            odt_AhcPro.Clear()
            odt_Project.Clear()
            odt_Task.Clear()
            odt_EmpLeave.Clear()
            odt_PMOf.Clear()

            epEmployee.SetError(txtEmpName, "")
            epEmployee.SetError(cboDesignation, "")
            epEmployee.SetError(txtLogin, "")
            epEmployee.SetError(txtPassword, "")
            epEmployee.SetError(cboProfile, "")
            epEmployee.SetError(dtpLeaveDate, "")
            txtEmpName.Focus()

            ' wp_CheckRightsOnLoad runs before cboProfile is enabled, so the profile combo ends up
            ' enabled whatever that call set.
            wp_CheckRightsOnLoad()
            cboProfile.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the loaded employee after the user confirms, but only when wp_CheckCanDeleted allows
    ''' it. The check and the delete share one transaction, which is rolled back when the employee
    ''' cannot be removed or an exception occurs.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        If wl_EmpID = 0 Then
            MsgBox("Please select the Employee to Delete", MsgBoxStyle.Exclamation, "About to Delete")
        Else
            If MessageBox.Show("Are you sure you want to Delete this Employee ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim clsTran As New clsDataStore.Access.Transaction

                Try
                    clsTran.BeginTransaction()
                    ' wp_CheckCanDeleted is called after BeginTransaction. When it returns False,
                    ' the message lists timesheets, projects and tasks, and the open transaction
                    ' is rolled back before leaving.
                    If wp_CheckCanDeleted() Then
                        Dim oc_SQL As String = "DELETE FROM Employee WHERE empID=" & wl_EmpID
                        clsTran.DeleteStatement(oc_SQL)
                        clsTran.CommitTransaction()
                        ' After the commit the form is cleared first, so wl_EmpID is 0 again, and
                        ' then wp_Fill reloads.
                        wp_Clear()
                        wp_Fill()
                        MsgBox("Data Deleted Succesfully", MsgBoxStyle.Information, "TimeTracker")
                    Else
                        MsgBox("Employee cannot be deleted " & _
                               vbCrLf & "Employee already used in " & _
                               vbCrLf & "Timesheet " & _
                               vbCrLf & "Project " & _
                               vbCrLf & "Task ", MsgBoxStyle.Critical, "TimeTracker")
                        clsTran.RollbackTransaction()
                        Exit Sub
                    End If
                Catch ex As Exception
                    clsTran.RollbackTransaction()
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
                Finally
                    clsTran = Nothing
                End Try
            Else
                If Me.DialogResult = Windows.Forms.DialogResult.No Then Exit Sub
            End If
        End If
    End Sub
End Class
