''' <summary>
''' Lets the user add one named holiday on chosen weekdays across a date range, writing the rows
''' into a holiday table supplied by the caller. The caller hands the table in through Holiday. Save
''' runs wf_Isvalid, which checks the inputs and walks the range day by day. It appends a row for
''' each date that falls on a ticked weekday and is not already among the table's non-deleted rows.
''' The rows go into the caller's own table object, so the caller sees them after the form closes.
''' wp_Add holds a similar expansion that keeps the generated days in odt_HldDate and appends
''' matches without the duplicate check.
''' </summary>
Public Class frmWeeklyOff
    Implements IMaster
    ''' <summary>
    ''' Holds every day of the range with its weekday number; only wp_Add fills it, replacing it on
    ''' each call.
    ''' </summary>
    Dim odt_HldDate As DataTable
    Dim odt_HldList As DataTable
    ''' <summary>
    ''' Stores the caller's table itself, so rows added here appear in the caller's copy. It must be
    ''' set before Save, since a Nothing table raises an error that is shown and makes wf_Isvalid
    ''' return False. The code reads and writes hllDate, hllName and IsDeleted columns.
    ''' </summary>
    Public Property Holiday() As DataTable
        Get
            Holiday = odt_HldList

        End Get
        Set(ByVal Value As DataTable)
            odt_HldList = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only when both checks pass and the rows were added without error; early exits
    ''' and both Catch blocks end with False. Adding rows is a side effect of validating, so an
    ''' exception partway leaves the rows already added in the table.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim dtHolidayList As New DataTable
        Dim lintDuplicate As Long
        Dim lIsUnique As Boolean = True
        Try
            Dim lblnValid As Boolean = True
            ' Compares the full picker values, time of day included, while the expansion below
            ' uses only their date parts.
            If dtpFromDate.Value > dtpToDate.Value Then
                epWeeklyOff.SetError(dtpFromDate, "To date cannot be greater than From date")
                dtpToDate.Focus()
                lblnValid = False
                Return lblnValid
            Else
                epWeeklyOff.SetError(dtpFromDate, "")
            End If
            If Trim(txtHlName.Text) = "" Then
                epWeeklyOff.SetError(txtHlName, "Please enter holiday name")
                txtHlName.Focus()
                lblnValid = False
                Return lblnValid
            Else
                epWeeklyOff.SetError(txtHlName, "")
            End If
            Dim lstrHLDatelist As String = ""
            Try
                Dim ldtFromDate As DateTime = dtpFromDate.Value.Date
                Dim ldtToDate As DateTime = dtpToDate.Value.Date
                ' Counts whole days between the two dates; adding one makes the range inclusive,
                ' so the 1st to the 7th gives 6 + 1 = 7 days and equal dates give one day.
                Dim llngDateDiff As Long = DateDiff(DateInterval.Day, ldtFromDate, ldtToDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                llngDateDiff = llngDateDiff + 1
                ' Each ticked weekday holds its Weekday number, from Sunday as 1 to Saturday as 7.
                ' An unticked one holds 0, which Weekday never returns, so it can never match.
                ' With only Monday and Friday ticked the targets are 0, 2, 0, 0, 0, 6, 0.
                Dim lint1stDayOnSunday, lint1stDayOnMonday, lint1stDayOnTuesdy, lint1stDayOnWednesday, lint1stDayOnThursday, lint1stDayOfFriday, lint1stDayOfSaturday As Long
                If chkSunday.Checked = True Then
                    lint1stDayOnSunday = 1
                Else
                    lint1stDayOnSunday = 0
                End If
                If chkMonday.Checked = True Then
                    lint1stDayOnMonday = 2
                Else
                    lint1stDayOnMonday = 0
                End If
                If chkTuesday.Checked = True Then
                    lint1stDayOnTuesdy = 3
                Else
                    lint1stDayOnTuesdy = 0
                End If
                If chkWednesday.Checked = True Then
                    lint1stDayOnWednesday = 4
                Else
                    lint1stDayOnWednesday = 0
                End If
                If chkThursday.Checked = True Then
                    lint1stDayOnThursday = 5
                Else
                    lint1stDayOnThursday = 0
                End If
                If chkFriday.Checked = True Then
                    lint1stDayOfFriday = 6
                Else
                    lint1stDayOfFriday = 0
                End If
                If chkSaturday.Checked = True Then
                    lint1stDayOfSaturday = 7
                Else
                    lint1stDayOfSaturday = 0
                End If
                ' Scratch table with one row per day in the range; WeekDay comes from Weekday with
                ' Sunday first, so it lines up with the target numbers above.
                Dim dtDate As New DataTable
                dtDate.Columns.Add().ColumnName = "Date"
                dtDate.Columns("Date").DataType = GetType(System.DateTime)
                dtDate.Columns.Add().ColumnName = "WeekDay"
                dtDate.Columns("WeekDay").DataType = GetType(Long)
                dtDate.Columns("WeekDay").DefaultValue = 0
                Dim lintCntr As Integer
                For lintCntr = 0 To llngDateDiff - 1
                    Dim drDates As DataRow = dtDate.NewRow
                    drDates("Date") = ldtFromDate.AddDays(lintCntr)
                    drDates("WeekDay") = Weekday(drDates("Date"), FirstDayOfWeek.Sunday)
                    dtDate.Rows.Add(drDates)
                Next
                dtHolidayList = odt_HldList.Clone
                For Each ldrRow As DataRow In dtDate.Rows
                    ' A day is wanted when its weekday equals any target; with nothing ticked no
                    ' day matches and zero days are added.
                    If ldrRow("WeekDay") = lint1stDayOnSunday Or ldrRow("WeekDay") = lint1stDayOnMonday _
            Or ldrRow("WeekDay") = lint1stDayOnTuesdy Or ldrRow("WeekDay") = lint1stDayOnWednesday _
            Or ldrRow("WeekDay") = lint1stDayOnThursday Or ldrRow("WeekDay") = lint1stDayOfFriday _
            Or ldrRow("WeekDay") = lint1stDayOfSaturday Then
                        ' Rows whose IsDeleted is True are skipped, so a date held only by a
                        ' deleted row can be added again. A live row with the same date marks this
                        ' date as already present and stops the scan.
                        For Each dr As DataRow In odt_HldList.Rows
                            If dr("IsDeleted") = False Then
                                If dr("hllDate") = ldrRow("Date") Then
                                    lIsUnique = False
                                    Exit For
                                Else
                                    lIsUnique = True
                                End If
                            End If
                        Next
                        If lIsUnique = True Then
                            ' New rows set only hllDate and hllName; every other column keeps
                            ' whatever default the caller's table defines.
                            Dim drHoliday As DataRow = odt_HldList.NewRow
                            drHoliday("hllDate") = ldrRow("Date")
                            drHoliday("hllName") = Trim(txtHlName.Text)
                            odt_HldList.Rows.Add(drHoliday)
                            ' Counts rows actually added, so dates skipped as already present are
                            ' not included in the message.
                            lintDuplicate = lintDuplicate + 1
                        End If
                    End If
                Next
                ' The message appears even when zero days were added, and validation still
                ' succeeds in that case.
                MsgBox(CStr(lintDuplicate) & " day(s) are added in holiday list", MsgBoxStyle.Information, "TimeTracker")
            Catch Ex As Exception
                ' Errors from the expansion are reported here and make the method return False,
                ' which keeps the form open.
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
                lblnValid = False
            End Try
            If lblnValid = True Then
                Return True
            Else
                lblnValid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Repeats the expansion in wf_Isvalid, but keeps the day rows in odt_HldDate. It appends every
    ''' matching date with no duplicate check and no input checks, so a date already held by a live
    ''' row gets a second row.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim strHolidayDateList As String = ""
        Try
            Dim dtFromDate As DateTime = dtpFromDate.Value.Date
            Dim dtToDate As DateTime = dtpToDate.Value.Date
            Dim lngDateDiff As Long = DateDiff(DateInterval.Day, dtFromDate, dtToDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            lngDateDiff = lngDateDiff + 1
            Dim int1stDayOnSunday, int1stDayOnMonday, int1stDayOnTuesdy, int1stDayOnWednesday, int1stDayOnThursday, int1stDayOfFriday, int1stDayOfSaturday As Long
            If chkSunday.Checked = True Then
                int1stDayOnSunday = 1
            Else
                int1stDayOnSunday = 0
            End If
            If chkMonday.Checked = True Then
                int1stDayOnMonday = 2
            Else
                int1stDayOnMonday = 0
            End If
            If chkTuesday.Checked = True Then
                int1stDayOnTuesdy = 3
            Else
                int1stDayOnTuesdy = 0
            End If
            If chkWednesday.Checked = True Then
                int1stDayOnWednesday = 4
            Else
                int1stDayOnWednesday = 0
            End If
            If chkThursday.Checked = True Then
                int1stDayOnThursday = 5
            Else
                int1stDayOnThursday = 0
            End If
            If chkFriday.Checked = True Then
                int1stDayOfFriday = 6
            Else
                int1stDayOfFriday = 0
            End If
            If chkSaturday.Checked = True Then
                int1stDayOfSaturday = 7
            Else
                int1stDayOfSaturday = 0
            End If
            ' A new table on each call, so odt_HldDate holds only the most recent range.
            odt_HldDate = New DataTable
            odt_HldDate.Columns.Add().ColumnName = "Date"
            odt_HldDate.Columns("Date").DataType = GetType(System.DateTime)
            odt_HldDate.Columns.Add().ColumnName = "WeekDay"
            odt_HldDate.Columns("WeekDay").DataType = GetType(Long)
            odt_HldDate.Columns("WeekDay").DefaultValue = 0
            Dim intCntr As Integer
            For intCntr = 0 To lngDateDiff - 1
                Dim drDates As DataRow = odt_HldDate.NewRow
                drDates("Date") = dtFromDate.AddDays(intCntr)
                drDates("WeekDay") = Weekday(drDates("Date"), FirstDayOfWeek.Sunday)
                odt_HldDate.Rows.Add(drDates)
            Next
            For Each ldrRow As DataRow In odt_HldDate.Rows
                If ldrRow("WeekDay") = int1stDayOnSunday Or ldrRow("WeekDay") = int1stDayOnMonday _
            Or ldrRow("WeekDay") = int1stDayOnTuesdy Or ldrRow("WeekDay") = int1stDayOnWednesday _
            Or ldrRow("WeekDay") = int1stDayOnThursday Or ldrRow("WeekDay") = int1stDayOfFriday _
            Or ldrRow("WeekDay") = int1stDayOfSaturday Then
                    Dim dr As DataRow
                    dr = odt_HldList.NewRow
                    dr("hllDate") = ldrRow("Date")
                    dr("hllName") = Trim(txtHlName.Text)
                    odt_HldList.Rows.Add(dr)
                End If
            Next
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmWeeklyOff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The form closes only when validation, which also adds the rows, returns True. On
            ' False it stays open, with the error provider or a message showing the problem.
            If wf_Isvalid() = True Then
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closes without adding anything; only Save adds rows to the holiday table.
            Me.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
