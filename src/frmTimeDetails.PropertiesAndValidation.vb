' Code-behind for the time-detail entry form: the calling form hands in its views, data tables and
' record IDs through the properties, and the form saves one time entry. btnSave_Click runs an
' optional row-count limit check, then wf_Isvalid, then wp_Add or wp_Edit depending on wl_TmID,
' then wp_UpdateForgotTms, and closes the form. wf_Isvalid builds a working copy of the day's
' detail rows that includes the entry being edited, so the hour totals, overtime and duplicate
' checks all see the entry as if it were saved. Overtime hours and the enabled state of the OT
' controls are left behind as a side effect of validation.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Backs wl_TimeDetID, which wf_Isvalid uses to pick wp_AddTemp when it is 0 and wp_EditTemp
    ''' otherwise.
    ''' </summary>
    Public Property StaticID() As Long
        Get
            Return wl_TimeDetID
        End Get
        Set(ByVal Value As Long)
            wl_TimeDetID = Value
        End Set
    End Property

    Public Property TmDetailID() As Long
        Get
            Return wl_TmdID
        End Get
        Set(ByVal Value As Long)
            wl_TmdID = Value
        End Set
    End Property

    ''' <summary>
    ''' The caller's detail rows for the day; validation works on a copy and never writes to this
    ''' table.
    ''' </summary>
    Public Property odt_TimeDetails() As DataTable
        Get
            Return odt_TimeDet
        End Get
        Set(ByVal Value As DataTable)
            odt_TimeDet = Value
        End Set
    End Property

    Public Property o_Dayview() As Infragistics.Win.UltraWinSchedule.UltraDayView
        Get
            Return o_Day
        End Get
        Set(ByVal value As Infragistics.Win.UltraWinSchedule.UltraDayView)
            o_Day = value
        End Set
    End Property

    Public Property odt_ProSum() As DataTable
        Get
            Return odt_ProSumm
        End Get
        Set(ByVal Value As DataTable)
            odt_ProSumm = Value
        End Set
    End Property

    Public Property odt_TaskSum() As DataTable
        Get
            Return odt_TaskSumm
        End Get
        Set(ByVal Value As DataTable)
            odt_TaskSumm = Value
        End Set
    End Property


    ''' <summary>
    ''' Its active day is what validation compares with today for the forward-capture check, so it
    ''' must be set before Save is clicked.
    ''' </summary>
    Public Property o_MonthView() As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Get
            Return o_Mview
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti)
            o_Mview = Value
        End Set
    End Property

    Public Property wl_EmployeeID() As Long
        Get
            Return wl_EmpID
        End Get
        Set(ByVal Value As Long)
            wl_EmpID = Value
        End Set
    End Property

    ''' <summary>
    ''' Any positive HolidayID, LeaveID or ReqLeaveID makes every included hour count as overtime in
    ''' wf_Isvalid.
    ''' </summary>
    Public Property HolidayID() As Long
        Get
            Return wl_HllID
        End Get
        Set(ByVal Value As Long)
            wl_HllID = Value
        End Set
    End Property

    Public Property ReqLeaveID() As Long
        Get
            Return wl_RlID
        End Get
        Set(ByVal Value As Long)
            wl_RlID = Value
        End Set
    End Property

    Public Property IsOpenAtt() As Boolean
        Get
            Return wb_OpAtt
        End Get
        Set(ByVal Value As Boolean)
            wb_OpAtt = Value
        End Set
    End Property
    Public Property LeaveID() As Long
        Get
            Return wl_LvID
        End Get
        Set(ByVal Value As Long)
            wl_LvID = Value
        End Set
    End Property

    ''' <summary>
    ''' When this is 7, wf_Isvalid halves the base hours before working out overtime.
    ''' </summary>
    Public Property HalfDay() As Long
        Get
            Return wl_HlfDay
        End Get
        Set(ByVal Value As Long)
            wl_HlfDay = Value
        End Set
    End Property

    ''' <summary>
    ''' Recomputed on every call to wf_Isvalid, so it reflects the last validation rather than a
    ''' stored value.
    ''' </summary>
    Public Property OTHrs() As Double
        Get
            Return wd_OTHrs
        End Get
        Set(ByVal Value As Double)
            wd_OTHrs = Value
        End Set
    End Property

    Public Property odt_OTTmp() As DataTable
        Get
            Return odt_OTTemp
        End Get
        Set(ByVal Value As DataTable)
            odt_OTTemp = Value
        End Set
    End Property

    Public Property ForGotTmsDate() As String
        Get
            Return ws_ForogotTmsDate
        End Get
        Set(ByVal Value As String)
            ws_ForogotTmsDate = Value
        End Set
    End Property

    Public Property RreadOnly() As Boolean
        Get
            Return wb_ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            wb_ReadOnly = Value
        End Set
    End Property

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ' Edition 8 skips the row-count limit entirely; every other edition checks it only
            ' when lg_LicenseType is 0.
            Select Case lg_Edition
                Case 8 'At present Not implemented this one for OD, PCDT & Net.
                Case Else
                    If lg_LicenseType = 0 Then
                        ls_SQL = "SELECT COUNT(tmDate) FROM Timesheet"
                        wl_Count = CLng(clsDataStore.Access.GetSingleValue(ls_SQL))
                        ' Once the Timesheet row count reaches gl_DataLock, the save is abandoned
                        ' before validation. Exit Try still lets the cursor be restored below.
                        If wl_Count >= gl_DataLock Then
                            'Changed for Timesheet trial version.
                            MsgBox("You have reached the maximum limit of 10 Days." & vbNewLine _
                            & "Kindly register to extend trial period or to buy product " & vbNewLine _
                            & "For more information contact Northwind Systems.", MsgBoxStyle.Critical, "TimeTracker")
                            Exit Try
                        End If
                    End If
            End Select
            If wf_Isvalid() = True Then
                ' A zero wl_TmID means no existing timesheet record, so the entry is inserted and
                ' the trial count on the timesheet form is refreshed; otherwise the existing
                ' record is edited.
                If wl_TmID = 0 Then
                    Call wp_Add()
                    If lg_Edition = 8 Then
                    Else
                        objfrmTimeSheet.wp_TrialCount()
                    End If

                Else
                    Call wp_Edit()
                End If

                ' Runs after either add or edit, and only when validation passed.
                Call wp_UpdateForgotTms()
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns False as soon as an OT reason is missing or a duplicate is found, so the checks
    ''' after that point don't run and their error markers keep their old state. Exit Function
    ''' returns the function's default value, False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim bl_Valid As Boolean
        Try
            bl_Valid = True
            odt_Temp = New DataTable
            ' DataTable.Copy gives an independent table with the same rows, so the trial add or
            ' edit below can't change odt_TimeDet.
            odt_Temp = odt_TimeDet.Copy
            If wl_TimeDetID = 0 Then
                Call wp_AddTemp()
            Else
                Call wp_EditTemp()
            End If

            ' Formatting to HH:mm drops the date and seconds, so only clock times are compared.
            ' Equal times pass, for example 09:30 to 09:30.
            Dim ld_FrmTime As Date = CDate(Format(dtpFromTime.Value, "HH:mm"))
            Dim ld_ToTime As Date = CDate(Format(dtpToTime.Value, "HH:mm"))
            If ld_FrmTime > ld_ToTime Then
                bl_Valid = False
                epTimeDetails.SetError(dtpToTime, "To time must be greater than or equal to From Time")
                utcTimeDetails.Tabs("General").Selected = True
                dtpToTime.Focus()
            Else
                epTimeDetails.SetError(dtpToTime, "")
            End If

            If lg_Edition = 8 Then
                ' For edition 8, only the total of included, undeleted hours is taken; the task,
                ' sub-task and overtime checks are skipped.
                wd_Time = IIf(IsDBNull(odt_Temp.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")) = True, 0, odt_Temp.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            Else

                ' A sub-task is required only while its label carries the asterisk.
                If Trim(cboSubTask.Text) = "" And lblSubTask.Text = "Sub Task *" Then
                    bl_Valid = False
                    epTimeDetails.SetError(cboSubTask, "Please select a Sub Task")
                    utcTimeDetails.Tabs("General").Selected = True
                    cboSubTask.Focus()
                Else
                    epTimeDetails.SetError(cboSubTask, "")
                End If

                If wb_FwdCapture = False And CDate(Me.o_MonthView.CalendarInfo.ActiveDay.Date) > Today Then
                    bl_Valid = False
                    epTimeDetails.SetError(cboTask, "The Task cannot be forward capture")
                    utcTimeDetails.Tabs("General").Selected = True
                    cboTask.Focus()
                Else
                    epTimeDetails.SetError(cboTask, "")
                End If


                ' An empty task replaces any forward-capture message on cboTask, because both
                ' checks set the error on the same control.
                If Trim(cboTask.Text) = "" Then
                    bl_Valid = False
                    epTimeDetails.SetError(cboTask, "Please select a Task")
                    utcTimeDetails.Tabs("General").Selected = True
                    cboTask.Focus()
                Else

                End If


                ' Compute returns DBNull when no row matches the filter, so the total falls back
                ' to 0.
                wd_Time = IIf(IsDBNull(odt_Temp.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")) = True, 0, odt_Temp.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))

                If wl_HlfDay = 7 Then
                    Dim ld_BaseHrs As Double = CDbl(wd_BaseHrs)
                    ' Example: with 8 base hours the limit becomes 4, so 5.25 worked hours give
                    ' 1.25 overtime hours.
                    ld_BaseHrs = Math.Round(CDbl(ld_BaseHrs / 2), 2)
                    If wd_Time > ld_BaseHrs Then
                        wd_OTHrs = CDbl(wd_Time) - CDbl(ld_BaseHrs)
                        wd_OTHrs = Math.Round(CDbl(wd_OTHrs), 2)
                        lblOtHrs.Text = "OT hrs    : " & wd_OTHrs
                        cboOTReason.Enabled = True
                        txtOTDescription.Enabled = True
                        ' When there is overtime, an OT reason must be chosen; otherwise the OT
                        ' tab is shown and validation stops here.
                        If cboOTReason.SelectedValue = Nothing Then
                            epTimeDetails.SetError(cboOTReason, "Please select the OT Reason")
                            utcTimeDetails.Tabs("OT").Selected = True
                            bl_Valid = False
                            Exit Function
                        Else
                            epTimeDetails.SetError(cboOTReason, "")
                        End If
                    Else
                        wd_OTHrs = 0.0
                        cboOTReason.Enabled = False
                        txtOTDescription.Enabled = False
                        epTimeDetails.SetError(cboOTReason, "")
                    End If

                Else
                    ' On a holiday or leave day there is no base allowance, so the whole total is
                    ' overtime; for example, 3 hours worked gives 3 OT hours.
                    If wl_HllID > 0 Or wl_LvID > 0 Or wl_RlID > 0 Then
                        wd_OTHrs = CDbl(wd_Time)
                        wd_OTHrs = Math.Round(CDbl(wd_OTHrs), 2)
                        lblOtHrs.Text = "OT hrs    : " & wd_OTHrs
                        cboOTReason.Enabled = True
                        txtOTDescription.Enabled = True
                        If cboOTReason.SelectedValue = Nothing Then
                            epTimeDetails.SetError(cboOTReason, "Please select the OT Reason")
                            utcTimeDetails.Tabs("OT").Selected = True
                            bl_Valid = False
                            Exit Function
                        Else
                            epTimeDetails.SetError(cboOTReason, "")
                        End If
                    Else
                        ' Example: 10.5 included hours against 8 base hours give 2.5 OT hours. A
                        ' total at or below the base clears overtime and disables the OT inputs.
                        If wd_Time > wd_BaseHrs Then
                            wd_OTHrs = CDbl(wd_Time) - CDbl(wd_BaseHrs)
                            wd_OTHrs = Math.Round(CDbl(wd_OTHrs), 2)
                            lblOtHrs.Text = "OT hrs    : " & wd_OTHrs
                            cboOTReason.Enabled = True
                            txtOTDescription.Enabled = True
                            If cboOTReason.SelectedValue = Nothing Then
                                epTimeDetails.SetError(cboOTReason, "Please select the OT Reason")
                                utcTimeDetails.Tabs("OT").Selected = True
                                bl_Valid = False
                                Exit Function
                            Else
                                epTimeDetails.SetError(cboOTReason, "")
                            End If
                        Else
                            wd_OTHrs = 0.0
                            cboOTReason.Enabled = False
                            txtOTDescription.Enabled = False
                            epTimeDetails.SetError(cboOTReason, "")
                        End If

                    End If
                End If 'hal day chk ends
            End If 'Edition =8

            ' Needs either a project or a non-blank description; having both empty fails.
            If (cboProject.SelectedValue = Nothing) And (Trim(txtDescription.Text) = "") Then
                bl_Valid = False
                MsgBox("Please select Project Or enter description", MsgBoxStyle.Critical, "TimeTracker")
                cboProject.Focus()
            Else

            End If

            ' Any duplicate that wf_CheckDuplicateTime reports rejects the entry outright.
            If wf_CheckDuplicateTime() = True Then
                bl_Valid = False
                Exit Function
            End If

            If bl_Valid = False Then
                Exit Function
            Else
                bl_Valid = True
            End If

        Catch ex As Exception
            ' The error is shown to the user, and the entry is reported invalid instead of letting
            ' the exception reach the Save handler.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            ' An exception during the checks always reports the entry as invalid.
            Return False
        End Try
        Return bl_Valid
    End Function

End Class
