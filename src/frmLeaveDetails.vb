Imports System.Data.OleDb

''' <summary>
''' Read-only details of one leave request, opened from frmApproveLeave. The caller sets
''' RequestLeave (rlID), EmpID, EmpName, LeaveName and RequestType (the leave type, lvID) before
''' ShowDialog; Load reads the request and lists its days, each marked as counted or as a holiday.
''' </summary>
Public Class frmLeaveDetails

    Private wl_RlID As Long
    Private wl_EmpID As Long
    Private ws_EmpName As String
    Private ws_LeaveName As String
    Private wl_RequestType As Long

    Public Property RequestLeave() As Long
        Get
            Return wl_RlID
        End Get
        Set(ByVal value As Long)
            wl_RlID = value
        End Set
    End Property

    Public Property EmpID() As Long
        Get
            Return wl_EmpID
        End Get
        Set(ByVal value As Long)
            wl_EmpID = value
        End Set
    End Property

    Public Property EmpName() As String
        Get
            Return ws_EmpName
        End Get
        Set(ByVal value As String)
            ws_EmpName = value
        End Set
    End Property

    Public Property LeaveName() As String
        Get
            Return ws_LeaveName
        End Get
        Set(ByVal value As String)
            ws_LeaveName = value
        End Set
    End Property

    Public Property RequestType() As Long
        Get
            Return wl_RequestType
        End Get
        Set(ByVal value As Long)
            wl_RequestType = value
        End Set
    End Property

    Private Sub frmLeaveDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Labels are filled from the fields before the query runs, so the employee and leave names
        ' appear even when no request row is found; wp_Retrieve catches its own errors, so this
        ' Catch only sees failures from the two label assignments.
        Try
            lblEmpName.Text = ws_EmpName
            lblLeaveName.Text = ws_LeaveName
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve()
        Dim ldt_Request As New DataTable
        Try
            ' The LEFT JOIN keeps the request row when its status has no matching sysChild row;
            ' syscName is then null and the status text starts empty.
            clsDataStore.Access.FillStatement("SELECT RequestLeave.rlAppliedDate, RequestLeave.rlFromDate, RequestLeave.rlToDate, RequestLeave.rlNotes," & _
                                              " RequestLeave.rlStatusReason, RequestLeave.rlLastRejectReason, sysChild.syscName" & _
                                              " FROM RequestLeave LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID" & _
                                              " WHERE RequestLeave.rlID = ?", ldt_Request, New Object() {wl_RlID})
            ' With no matching rlID, the status, notes, day count and grid keep their designer
            ' contents.
            If ldt_Request.Rows.Count = 0 Then Exit Sub

            With ldt_Request.Rows(0)
                lblStatus.Text = CStr(IIf(IsDBNull(.Item("syscName")), "", .Item("syscName")))
                ' The status parts are joined with two spaces, and each optional part is added
                ' only when its column holds a value, so a request with no reasons shows just the
                ' status name and applied date.
                If Not IsDBNull(.Item("rlAppliedDate")) Then lblStatus.Text &= "  (applied " & Format(CDate(.Item("rlAppliedDate")), "dd-MMM-yyyy") & ")"
                If Not IsDBNull(.Item("rlStatusReason")) AndAlso CStr(.Item("rlStatusReason")) <> "" Then lblStatus.Text &= "  " & CStr(.Item("rlStatusReason"))
                If Not IsDBNull(.Item("rlLastRejectReason")) AndAlso CStr(.Item("rlLastRejectReason")) <> "" Then lblStatus.Text &= "  Last rejected: " & CStr(.Item("rlLastRejectReason"))
                lblNotes.Text = CStr(IIf(IsDBNull(.Item("rlNotes")), "", .Item("rlNotes")))

                ' Days are listed only when both dates are present; otherwise lblDays and the grid
                ' stay unchanged.
                If Not IsDBNull(.Item("rlFromDate")) And Not IsDBNull(.Item("rlToDate")) Then
                    ' The employee and leave type are passed with the dates so that
                    ' wf_LeaveDayList can mark each day as counted or not.
                    Dim ldt_Days As DataTable = frmRequestLeave.wf_LeaveDayList(wl_EmpID, wl_RequestType, CDate(.Item("rlFromDate")), CDate(.Item("rlToDate")))
                    ' Only rows whose Counted column is True are counted: a five-row list with one
                    ' uncounted day shows 4, while the grid below still lists all five.
                    lblDays.Text = CStr(ldt_Days.Select("Counted = True").Length)
                    grdDays.DataSource = ldt_Days
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
