' Dialog that collects a reject reason and a set of dates for one timesheet record identified by
' StaticID. The caller sets StaticID, SubmitTimesheet, FromDate and ToDate before showing it. On
' load, a positive StaticID builds one row per day of the range, binds the rows to the checked
' list with every item checked, and loads any stored reason from the matching SubmitTimesheet row.
' Save requires a reason and at least one checked date, then writes the trimmed reason back into
' that row and closes. The IsUnApproved column of DateTbl follows the check boxes through the
' select-all box and the item-check handler.
Imports System.Data.SqlClient
Imports System.Reflection.Assembly
Imports GalbetiaKey

Public Class frmRejectReason
    Implements IMaster

#Region "Declaration"

    ''' <summary>
    ''' Primary-key value used to find the record in SubmitTimesheet and stamped on every generated
    ''' date row; Load does nothing unless it is above zero.
    ''' </summary>
    Private wl_StaID As Long
    Public Property StaticID() As Long

    Get
        Return (wl_StaID)
    End Get

    Set(ByVal Value As Long)

        Me.wl_StaID = Value

    End Set
    End Property

    ''' <summary>
    ''' Held by reference, so the reason written by wp_Edit lands in the caller's own DataTable.
    ''' </summary>
    Private odt_SubTms As DataTable
    Public Property SubmitTimesheet() As DataTable

        Get
            Return (odt_SubTms)
        End Get

        Set(ByVal value As DataTable)

            Me.odt_SubTms = value

        End Set

    End Property

    Private wdt_FromDate As DateTime
    Public Property FromDate() As DateTime

        Get
            Return (wdt_FromDate)
        End Get

        Set(ByVal value As DateTime)

            Me.wdt_FromDate = value

        End Set

    End Property

    Private wdt_ToDate As DateTime
    Public Property ToDate() As DateTime

        Get
            Return (wdt_ToDate)
        End Get

        Set(ByVal value As DateTime)

            Me.wdt_ToDate = value

        End Set

    End Property

    ''' <summary>
    ''' Starts with no columns; wp_Fill adds them, so it expects this table to be empty when it
    ''' runs.
    ''' </summary>
    Private odt_Date As New DataTable
    Public Property DateTbl() As DataTable

        Get
            Return (odt_Date)
        End Get

        Set(ByVal value As DataTable)

            Me.odt_Date = value

        End Set

    End Property

#End Region

#Region "IMaster Implementation"
    ''' <summary>
    ''' Both checks always run so both controls can show an error at once, and focus ends on the
    ''' last failing control. An empty message clears a previous error.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True
            If Trim(txtRejectReason.Text) = "" Then
                wf_Isvalid = False
                epRjRsn.SetError(txtRejectReason, "Please enter the reject reason")
                txtRejectReason.Focus()
            Else
                epRjRsn.SetError(txtRejectReason, "")
            End If

            If clbRejectedDates.CheckedItems.Count = 0 Then
                wf_Isvalid = False
                epRjRsn.SetError(clbRejectedDates, "Please select at least one date to reject")
                clbRejectedDates.Focus()
            Else
                epRjRsn.SetError(clbRejectedDates, "")
            End If

            If wf_Isvalid Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub
    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub
    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim ldt_SubTms As DataTable = odt_SubTms
            Dim ldr_SubTms As DataRow
            Dim wlo_FindRecord As Long

            ' Rows.Find looks up by primary key, so SubmitTimesheet needs one set; IndexOf turns
            ' the found row into a position.
            ldr_SubTms = ldt_SubTms.Rows.Find(wl_StaID)
            wlo_FindRecord = ldt_SubTms.Rows.IndexOf(ldr_SubTms)
            ldt_SubTms.Rows(wlo_FindRecord)("stmStatusReason") = Trim(txtRejectReason.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim wlo_DateDiff As Long
            Dim wdt_Date As DateTime
            Dim loopCounter As Integer
            Dim ldr_Date As DataRow
            Dim loopCounter1 As Integer

            ' DateDiff counts day boundaries, and the +1 makes both ends inclusive: a to-date
            ' three days after the from-date gives 3, then 4 rows.
            wlo_DateDiff = DateDiff(DateInterval.Day, wdt_FromDate, wdt_ToDate)
            wlo_DateDiff += 1
            wdt_Date = wdt_FromDate

            ' Columns.Add() creates a column with a default name, which is then renamed and typed.
            odt_Date.Columns.Add().ColumnName = "Date"
            odt_Date.Columns("Date").DataType = GetType(DateTime)

            odt_Date.Columns.Add().ColumnName = "IsUnApproved"
            odt_Date.Columns("IsUnApproved").DataType = GetType(Boolean)
            odt_Date.Columns("IsUnApproved").DefaultValue = True

            odt_Date.Columns.Add().ColumnName = "StaticID"
            odt_Date.Columns("StaticID").DataType = GetType(Long)
            odt_Date.Columns("StaticID").DefaultValue = 0

            For loopCounter = 0 To wlo_DateDiff - 1
                ldr_Date = odt_Date.NewRow
                ldr_Date("Date") = wdt_Date.AddDays(loopCounter)
                ldr_Date("IsUnApproved") = True
                ldr_Date("StaticID") = wl_StaID
                odt_Date.Rows.Add(ldr_Date)
            Next

            ' Each SetItemChecked call below raises ItemCheck, which sees the item still unchecked
            ' and sets IsUnApproved to True, matching the default.
            clbRejectedDates.DataSource = odt_Date
            clbRejectedDates.DisplayMember = "Date"

            For loopCounter1 = 0 To odt_Date.Rows.Count - 1
                clbRejectedDates.SetItemChecked(loopCounter1, True)
            Next

            If odt_Date.Rows.Count > 0 Then
                odt_Date.Rows(0).Item("IsUnApproved") = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try
            Dim ldt_SubTms As DataTable = odt_SubTms
            Dim ldr_SubTms As DataRow
            Dim wlo_FindRecord As Long

            ' When the record is not found, IndexOf returns -1 and the text box keeps its current
            ' text.
            ldr_SubTms = ldt_SubTms.Rows.Find(wl_StaID)
            wlo_FindRecord = ldt_SubTms.Rows.IndexOf(ldr_SubTms)

            If wlo_FindRecord <> -1 Then
                If ldt_SubTms.Rows(wlo_FindRecord).IsNull("stmStatusReason") Then
                    txtRejectReason.Text = ""
                Else
                    txtRejectReason.Text = ldt_SubTms.Rows(wlo_FindRecord)("stmStatusReason")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub frmRejectReason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' With no positive StaticID, the list stays empty and validation can never pass, since
            ' no date can be checked.
            If wl_StaID > 0 Then
                wp_Fill()
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Only the reason is written to SubmitTimesheet; the checked dates stay in DateTbl for
            ' the caller to read.
            If wf_Isvalid() Then
                txtRejectReason.Focus()
                wp_Edit()
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Pushes the box's state to every list item and every IsUnApproved flag. The SetItemChecked
    ''' calls also raise ItemCheck, which sets the same value.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Try
            If chkSelectAll.Checked Then
                Dim i As Integer
                For i = 0 To odt_Date.Rows.Count - 1
                    clbRejectedDates.SetItemChecked(i, True)
                    odt_Date.Rows(i).Item("IsUnApproved") = True
                Next
            ElseIf Not chkSelectAll.Checked Then
                Dim i As Integer
                For i = 0 To odt_Date.Rows.Count - 1
                    clbRejectedDates.SetItemChecked(i, False)
                    odt_Date.Rows(i).Item("IsUnApproved") = False
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' ItemCheck fires before the state changes, so GetItemCheckState returns the old state and the
    ''' flag is set to the new one: a checked item being unchecked gets False. An indeterminate
    ''' state leaves the flag alone.
    ''' </summary>
    Private Sub clbRejectedDates_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbRejectedDates.ItemCheck
        Try
            Dim CurSelItm As Long = e.Index

            If CurSelItm <> -1 Then
                If clbRejectedDates.GetItemCheckState(e.Index) = CheckState.Checked Then
                    odt_Date.Rows(CurSelItm).Item("IsUnApproved") = False
                ElseIf clbRejectedDates.GetItemCheckState(e.Index) = CheckState.Unchecked Then
                    odt_Date.Rows(CurSelItm).Item("IsUnApproved") = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
