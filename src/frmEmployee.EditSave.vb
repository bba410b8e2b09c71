Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Saves changes to the employee held in wl_EmpID. It applies the licence gate, builds the same
    ''' escaped SQL literals as wp_Add and checks the login ID against other employees. Then, in one
    ''' transaction, it updates the Employee row and reconciles each grid table with the database
    ''' before refreshing the form.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ll_Result As Double
        Dim ll_Result2 As Double
        Dim ll_Result3 As Double
        Dim ll_LeavePolicyID As Long
        Dim ll_InsertedID As Long
        Dim ll_AhProInsertedID As Long
        Dim ll_LeaveOrgID As Long
        Dim ll_AhEmpID As Long
        Dim ll_RowsAffectedCount As Long
        Dim ll_LeaveReasonID As Long
        Dim ll_ReportMngr_EmpID As Long
        Dim ll_ProfileID As Long
        Dim ll_EmpTaskID As Long
        Dim ls_EmpName As String
        Dim ls_EmpAddress As String
        Dim ls_EmpCC As String
        Dim ls_EmpLob As String
        Dim ls_EmpLoc As String
        Dim ls_JoinDate As String
        Dim ls_EffectiveDate As String
        Dim ls_LeaveDate As String
        Dim ls_EmpTelNo As String
        Dim ls_EmpMobileNo As String
        Dim ls_EmpEMail As String
        Dim ls_Remarks As String
        Dim ls_LoginId As String
        Dim ls_Password As String
        Dim ls_LimRecordLogId As String
        Dim lobj_Tran As New clsDataStore.Access.Transaction
        Dim ll_TotalRec As Integer
        Dim wl_Result As Long

        Try
            ll_TotalRec = 0

            ' For a licence type other than 0, the save is refused when wb_Flag is False and the
            ' employee is marked active. ll_TotalRec only supplies the licensed count for the
            ' message, and an inactive employee passes this gate regardless of wb_Flag.
            If modLogin.lg_LicenseType <> 0 Then
                ll_TotalRec = og_License.NoOfUsers

                If Not wb_Flag Then
                    If chkIsActive.CheckState = CheckState.Checked Then
                        MsgBox("You have reached the maximum limit of " & ll_TotalRec & " user license." & vbCrLf & _
                                "To buy additional user license kindly contact Contoso Software.", MsgBoxStyle.Critical, "TimeTracker")
                        Exit Sub
                    End If
                End If
            End If

            ' Text fields are trimmed, single quotes are doubled for use inside SQL literals, and
            ' blank input becomes an empty string.
            If Trim(txtEmpName.Text) = "" Then
                ls_EmpName = ""
            Else
                ls_EmpName = Trim(txtEmpName.Text.Replace("'", "''"))
            End If

            If Trim(txtEmpAddress.Text) = "" Then
                ls_EmpAddress = ""
            Else
                ls_EmpAddress = Trim(txtEmpAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtEmpTelephoneNo.Text) = "" Then
                ls_EmpTelNo = ""
            Else
                ls_EmpTelNo = Trim(txtEmpTelephoneNo.Text.Replace("'", "''"))
            End If

            If Trim(txtEmpMobileNo.Text) = "" Then
                ls_EmpMobileNo = ""
            Else
                ls_EmpMobileNo = Trim(txtEmpMobileNo.Text.Replace("'", "''"))
            End If

            If Trim(txtEmpEMail.Text) = "" Then
                ls_EmpEMail = ""
            Else
                ls_EmpEMail = Trim(txtEmpEMail.Text.Replace("'", "''"))
            End If

            ' ll_LeaveReasonID receives the designation value and is written to empDesig_usrcID;
            ' ll_LeaveOrgID below carries the leaving reason. SelectedValue is converted
            ' implicitly to Long, and a missing selection gives 0.
            If IsNothing(cboDesignation.SelectedValue) Then
                ll_LeaveReasonID = 0
            Else
                ll_LeaveReasonID = cboDesignation.SelectedValue
            End If

            If IsNothing(cboReportingManager.SelectedValue) Then
                ll_ReportMngr_EmpID = 0
            Else
                ll_ReportMngr_EmpID = cboReportingManager.SelectedValue
            End If

            ls_JoinDate = "'" & Format(dtpJoinDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_EffectiveDate = "'" & Format(dtpEffectiveDate.Value.Date, "yyyy-MM-dd") & "'"

            ' An unchecked leave date becomes the unquoted keyword NULL, which clears any stored
            ' leave date.
            If dtpLeaveDate.Checked = False Then
                ls_LeaveDate = "NULL"
            Else
                ls_LeaveDate = "'" & Format(dtpLeaveDate.Value.Date, "yyyy-MM-dd") & "'"
            End If

            If IsNothing(cboLeavingReason.SelectedValue) Then
                ll_LeaveOrgID = 0
            Else
                ll_LeaveOrgID = cboLeavingReason.SelectedValue
            End If

            If Trim(txtRemarks.Text) = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If Trim(txtLogin.Text) = "" Then
                ls_LoginId = ""
            Else
                ls_LoginId = Trim(txtLogin.Text.Replace("'", "''"))
            End If

            If Trim(txtPassword.Text) = "" Then
                ls_Password = ""
            Else
                ls_Password = Trim(txtPassword.Text.Replace("'", "''"))
            End If

            If IsNothing(cboProfile.SelectedValue) Then
                ll_ProfileID = 0
            Else
                ll_ProfileID = cboProfile.SelectedValue
            End If

            ' ll_LeavePolicyID takes the cboHldLst value and is written to hlID.
            If IsNothing(cboHldLst.SelectedValue) Then
                ll_LeavePolicyID = 0
            Else
                ll_LeavePolicyID = cboHldLst.SelectedValue
            End If

            ' A non-numeric cost or overtime cost becomes 0; otherwise it is rounded to two
            ' decimals, so 8.756 becomes 8.76. The value is later written with InvariantCulture,
            ' so a point is used as the separator.
            If Not IsNumeric(txtCost.Text) Then
                ll_Result = 0
            Else
                ll_Result = Math.Round(CDbl(txtCost.Text), 2)
            End If

            If Not IsNumeric(txtOTCPH.Text) Then
                ll_Result2 = 0
            Else
                ll_Result2 = Math.Round(CDbl(txtOTCPH.Text), 2)
            End If

            ' A blank LOB, LOC or CC is stored as the text '0', not as an empty string.
            If Trim(txtLOB.Text) = "" Then
                ls_EmpLob = 0
            Else
                ls_EmpLob = Trim(txtLOB.Text.Replace("'", "''"))
            End If

            If Trim(txtLOC.Text) = "" Then
                ls_EmpLoc = 0
            Else
                ls_EmpLoc = Trim(txtLOC.Text.Replace("'", "''"))
            End If

            If Trim(txtCC.Text) = "" Then
                ls_EmpCC = 0
            Else
                ls_EmpCC = Trim(txtCC.Text.Replace("'", "''"))
            End If

            ' ll_Result3 holds base hours and ll_RowsAffectedCount holds the back-dated entry
            ' days. Both are converted implicitly from the trimmed text after IsNumeric accepts
            ' it.
            If Not IsNumeric(txtBaseHrs.Text) Then
                ll_Result3 = 0
            Else
                ll_Result3 = Trim(txtBaseHrs.Text.Replace("'", "''"))
            End If

            If Not IsNumeric(txtBDED.Text) Then
                ll_RowsAffectedCount = 0
            Else
                ll_RowsAffectedCount = Trim(txtBDED.Text.Replace("'", "''"))
            End If

            ' The query excludes the current empID, so keeping the employee's own login ID does
            ' not count as a clash. A clash stops the save before any transaction starts.
            If txtLogin.Text <> "" Then
                ls_LimRecordLogId = "SELECT empid FROM Employee WHERE empLoginID ='" & Trim(txtLogin.Text.Replace("'", "''")) & "'" & _
                                    "AND empID <> " & wl_EmpID
                If wf_CheckLoginIdExist(ls_LimRecordLogId) Then
                    epEmployee.SetError(txtLogin, "Login ID already exist")
                    utcEmployee.Tabs("Login Details").Selected = True
                    txtLogin.Focus()
                    Exit Sub
                Else
                    epEmployee.SetError(txtLogin, "")
                End If
            End If

            ' The Employee update and every grid change below run in lobj_Tran and are committed
            ' or rolled back together.
            lobj_Tran.BeginTransaction()

            ' Every column is rewritten from the form, not only the changed ones. The designation
            ' and leaving reason values are sent as quoted text, and empIsActive receives the
            ' numeric CheckState, '1' for Checked and '0' for Unchecked.
            wl_Result = lobj_Tran.UpdateStatement(" UPDATE Employee SET  empName = '" & ls_EmpName & "', " & _
                                                "empAddress = '" & ls_EmpAddress & "', " & _
                                                "empTelNo = '" & ls_EmpTelNo & "', " & _
                                                "empMobileNo = '" & ls_EmpMobileNo & "', " & _
                                                "empEmail = '" & ls_EmpEMail & "'," & _
                                                "empDesig_usrcID = '" & ll_LeaveReasonID & "', " & _
                                                "empLeaveReason_usrcID = '" & ll_LeaveOrgID & "', " & _
                                                "empJoinDate = " & ls_JoinDate & ", " & _
                                                "empLeaveDate = " & ls_LeaveDate & ", " & _
                                                " empNotes = '" & ls_Remarks & "', " & _
                                                "empLoginID = '" & ls_LoginId & "', " & _
                                                "empPassword = '" & ls_Password & "', " & _
                                                "profID = " & ll_ProfileID & ", " & _
                                                "empCostPerHr = " & ll_Result.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                                                "empLOB = '" & ls_EmpLob & "', " & _
                                                "empLOC = '" & ls_EmpLoc & "', " & _
                                                "empCC  = '" & ls_EmpCC & "', " & _
                                                "empReportingMngr_empID = " & ll_ReportMngr_EmpID & ", " & _
                                                "empBaseHrs = " & ll_Result3.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                                                "empBackdtEntryDays = " & ll_RowsAffectedCount & ", " & _
                                                "hlID = " & ll_LeavePolicyID & ", " & _
                                                "empLeaveEffectiveDate = " & ls_EffectiveDate & ", " & _
                                                "empOTCostPerHr = " & ll_Result2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                                                "empIsActive = '" & chkIsActive.CheckState & "' " & _
                                                "WHERE empID = " & wl_EmpID)


            ' Each grid row is reconciled by its key. A row flagged IsDeleted with a key above 0
            ' is deleted, and a flagged row with key 0 was never saved and is skipped. An
            ' unflagged row with key 0 is inserted for this employee, and an unflagged row with a
            ' key above 0 is updated in place. For example, an epID of 0 with IsDeleted False
            ' produces an INSERT into EmployeeProject.
            For Each Lrow_Prev As DataRow In odt_Project.Rows

                If Lrow_Prev("IsDeleted") = True Then
                    If Lrow_Prev("epID") > 0 Then
                        lobj_Tran.DeleteStatement("DELETE FROM EmployeeProject " _
                                                & "WHERE epID = " & Lrow_Prev("epID"))
                    End If
                Else
                    If Lrow_Prev("epID") = 0 Then

                        ll_InsertedID = lobj_Tran.InsertStatement("INSERT INTO  EmployeeProject(empID,pmID) " & _
                                                "VALUES (" & wl_EmpID & "," & Lrow_Prev("PMID") & ")")

                    ElseIf Lrow_Prev("epID") > 0 Then
                        ' The existing link row is rewritten with the row's pmID and the current
                        ' employee, so changing the project on a saved grid row keeps the same
                        ' epID instead of adding a new link.
                        lobj_Tran.UpdateStatement(" UPDATE EmployeeProject SET pmID = '" & Lrow_Prev("pmID") & "'," & _
                                             " empID = '" & wl_EmpID & "'" & _
                                             " WHERE epID = " & Lrow_Prev("epID") & " ")
                    End If
                End If
            Next

            ' Tasks follow the same rule, keyed by etID; an existing link keeps its etID and
            ' receives the row's tsID.
            For Each Lrow_Prev As DataRow In odt_Task.Rows

                If Lrow_Prev("IsDeleted") = True Then
                    If Lrow_Prev("etID") > 0 Then
                        lobj_Tran.DeleteStatement("DELETE FROM EmployeeTask " _
                                                & "WHERE etID = " & Lrow_Prev("etID"))
                    End If
                Else
                    If Lrow_Prev("etID") = 0 Then

                        ll_EmpTaskID = lobj_Tran.InsertStatement("INSERT INTO  EmployeeTask(tsID,empID) " & _
                                                "VALUES (" & Lrow_Prev("TSID") & "," & wl_EmpID & ")")

                    ElseIf Lrow_Prev("etID") > 0 Then
                        lobj_Tran.UpdateStatement(" UPDATE EmployeeTask SET tsID = '" & Lrow_Prev("tsID") & "'," & _
                                               " empID = '" & wl_EmpID & "'" & _
                                               " WHERE etID = " & Lrow_Prev("etID") & " ")
                    End If
                End If
            Next

            ' Ad hoc projects use AhProID, which maps to the apeID column of AdhocProjectEmployee.
            For Each Lrow_Prev As DataRow In odt_AhcPro.Rows
                If Lrow_Prev("IsDeleted") = True Then
                    If Lrow_Prev("AhProID") > 0 Then
                        lobj_Tran.DeleteStatement("DELETE FROM AdhocProjectEmployee " _
                                                & "WHERE apeID = " & Lrow_Prev("AhProID"))
                    End If
                Else
                    If Lrow_Prev("AhProID") = 0 Then

                        ll_AhProInsertedID = lobj_Tran.InsertStatement(" INSERT INTO AdhocProjectEmployee(empID,pmID) " & _
                                                 "VALUES(" & wl_EmpID & "," & Lrow_Prev("PMID") & ")")
                    ElseIf Lrow_Prev("AhProID") > 0 Then
                        lobj_Tran.UpdateStatement(" UPDATE AdhocProjectEmployee SET  empID =" & wl_EmpID & "," & _
                                              " PMID=" & Lrow_Prev("PMID") & _
                                              " WHERE apeID = " & Lrow_Prev("AhProID") & " ")
                    End If
                End If
            Next

            ' Ad hoc employees use AhEmpID, which maps to AteID. The edited employee is written as
            ' ateReportingMngr_empID, and the row's empID as the other employee.
            For Each Lrow_Prev As DataRow In odt_AhcEmp.Rows
                If Lrow_Prev("IsDeleted") = True Then
                    If Lrow_Prev("AhEmpID") > 0 Then
                        lobj_Tran.DeleteStatement("DELETE FROM AdhocEmployee " _
                                                & "WHERE AteID = " & Lrow_Prev("AhEmpID"))
                    End If
                Else
                    If Lrow_Prev("AhEmpID") = 0 Then

                        ll_AhEmpID = lobj_Tran.InsertStatement(" INSERT INTO AdhocEmployee(ateReportingMngr_empID,empID) " & _
                                                "VALUES(" & wl_EmpID & "," & Lrow_Prev("empID") & ")")
                    ElseIf Lrow_Prev("AhEmpID") > 0 Then
                        lobj_Tran.UpdateStatement(" UPDATE AdhocEmployee SET  ateReportingMngr_empID =" & wl_EmpID & "," & _
                                              " empID=" & Lrow_Prev("empID") & _
                                              " WHERE AteID = " & Lrow_Prev("AhEmpID") & " ")
                    End If
                End If
            Next

            ' Leave rows are keyed by elvID. An update changes only the leave type and the day
            ' count, leaving the stored empID as it is.
            For Each Lrow_Prev As DataRow In odt_EmpLeave.Rows

                If Lrow_Prev("IsDeleted") = True Then
                    If Lrow_Prev("elvID") > 0 Then
                        lobj_Tran.DeleteStatement("DELETE FROM EmployeeLeave " _
                                                & "WHERE elvID = " & Lrow_Prev("elvID"))
                    End If
                Else
                    If Lrow_Prev("elvID") = 0 Then

                        lobj_Tran.InsertStatement("INSERT INTO EmployeeLeave(empID,lvID,elvDays) " _
                                                  & "VALUES(" & wl_EmpID & "," & "" & Lrow_Prev("lvID") & "," & Lrow_Prev("elvDays") & ")")

                    ElseIf Lrow_Prev("elvID") > 0 Then

                        lobj_Tran.UpdateStatement("UPDATE EmployeeLeave SET lvID = " & Lrow_Prev("lvID") & "," & _
                                              "elvDays = " & Lrow_Prev("elvDays") & "" & _
                                              " WHERE elvID = " & Lrow_Prev("elvID") & "")
                    End If
                End If
            Next
            ' The commit is reached only when the Employee update and every grid change have
            ' succeeded.
            lobj_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

            ' wp_Fill runs before wp_Clear here, the opposite order from wp_Add; wp_Clear then
            ' sets wl_EmpID to 0 and empties the grid tables, leaving a blank form.
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            ' Any exception rolls back the Employee update and all grid changes made in this call,
            ' so the database keeps its previous state for this employee.
            lobj_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lobj_Tran = Nothing
        End Try
    End Sub

End Class
