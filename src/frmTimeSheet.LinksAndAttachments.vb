' Runs the timesheet form's per-day lookups and its link and attachment handling for the day
' active in the umvmMonth calendar and the employee in gl_EmpID. The lookups fill shared fields
' (wl_TmID, wl_StmID, wl_StatusID, wl_ReqLeave, wd_BaseHrs) that later steps read. wp_GetTmID must
' run before wp_FillLink, wp_FillAttachment and any attachment view or delete, because they build
' their queries and folder paths from wl_TmID. Attachments are stored on disk in a per-timesheet
' folder under DMSPath and are opened from a copy under gs_TempDMSFolder. wf_IsInFolder checks
' every attachment path before it is copied or deleted. Most routines catch any exception and show
' its message in a box titled TimeTracker rather than passing it on.
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports clsDataStore
Imports System.Security.Cryptography

Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration"

#End Region

#Region "User Control"

    ''' <summary>
    ''' wp_CheckRightsOnClick.
    ''' This procedure is used to give access rights to use or not to all the control when user click
    ''' on navigation bar hyperlink.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_CheckRightsOnClick()

        Try

            ' wb_Modify alone decides the edit controls, the overtime-hours link and the notes
            ' button, so a user can have edit rights without delete rights and the other way
            ' round.
            If Not wb_Modify Then

                btnEdit.Enabled = False
                tsmEdit.Enabled = False
                tsbEdit.Enabled = False
                llOtHrs.Enabled = False
                btnNotes.Enabled = False

            ElseIf wb_Modify Then

                btnEdit.Enabled = True
                tsmEdit.Enabled = True
                tsbEdit.Enabled = True
                llOtHrs.Enabled = True
                btnNotes.Enabled = True

            End If

            ' wb_Delete alone decides every delete control, including the ones for the attachment,
            ' link and overtime-reason lists.
            If Not wb_Delete Then

                btnDelete.Enabled = False
                tsmDelete.Enabled = False
                tsbDelete.Enabled = False
                btnDelAtt.Enabled = False
                btnDeleteLink.Enabled = False
                btnDeleteOTRsn.Enabled = False

            ElseIf wb_Delete Then

                btnDelete.Enabled = True
                tsmDelete.Enabled = True
                tsbDelete.Enabled = True
                btnDelAtt.Enabled = True
                btnDeleteLink.Enabled = True
                btnDeleteOTRsn.Enabled = True

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' wp_SetControlEdition.
    ''' This procedure is used to hide or view controls based on license.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SetControlEdition()
        Try

            ' Edition 8 falls into an empty case and leaves all three navigation groups as they
            ' are. Every other edition shows or hides each group from its own flag: group 2 from
            ' LinkEnable, group 3 from FTPEnable and group 1 from DMSEnable.
            Select Case lg_Edition
                Case 8
                Case Else

                    If LinkEnable = True Then
                        Me.uebMyTimesheet.Groups(2).Visible = True
                    Else
                        Me.uebMyTimesheet.Groups(2).Visible = False
                    End If

                    If FTPEnable = True Then
                        Me.uebMyTimesheet.Groups(3).Visible = True
                    Else
                        Me.uebMyTimesheet.Groups(3).Visible = False
                    End If

                    If DMSEnable = True Then
                        Me.uebMyTimesheet.Groups(1).Visible = True
                    Else
                        Me.uebMyTimesheet.Groups(1).Visible = False
                    End If

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' wp_GetTmID.
    ''' This procedure is used to validate TmID.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetTmID()

        Dim lo_ClsConBldr As New ClsConditionBuilder
        Dim ls_SQLCommand As String

        Try

            ' The active calendar day is turned into zero-padded year-month-day text, which is the
            ' form in which the date condition is passed to the builder.
            Dim ls_Date As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ' The builder adds the date and employee conditions to this base query. The tmID it
            ' yields becomes wl_TmID, which keys the links, the attachments and the DMS folder
            ' paths.
            ls_SQLCommand = "SELECT tmID FROM Timesheet"
            lo_ClsConBldr.BaseQuery = ls_SQLCommand
            lo_ClsConBldr.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ClsConBldr.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ls_SQLCommand = lo_ClsConBldr.GetQuery()

            wl_TmID = Access.GetSingleValue(ls_SQLCommand)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ls_SQLCommand = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' wp_GetStmID.
    ''' This procedure is used to validate StmID.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetStmID()

        Dim lo_ClsConBldr As New ClsConditionBuilder
        Dim ls_Date, ls_SQLCommand As String

        Try

            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ' Finds the submitted-timesheet period for this employee whose from and to dates
            ' enclose the active day and whose status is 4, 5 or 6. A day inside such a period
            ' gets a nonzero wl_StmID.
            ls_SQLCommand = "SELECT stmID FROM SubmitTimesheet  WHERE (stmStatus_syscID = " & 4 & " OR stmStatus_syscID = " & 6 & " OR stmStatus_syscID = " & 5 & ")"
            lo_ClsConBldr.BaseQuery = ls_SQLCommand
            lo_ClsConBldr.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_ClsConBldr.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ClsConBldr.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            ls_SQLCommand = lo_ClsConBldr.GetQuery()

            wl_StmID = Access.GetSingleValue(ls_SQLCommand)

            If wl_StmID <> 0 Then

                ' The status query repeats the same three conditions but reads stmStatus_syscID in
                ' place of stmID.
                lo_ClsConBldr = New ClsConditionBuilder

                ls_SQLCommand = "SELECT stmStatus_syscID FROM SubmitTimesheet  WHERE (stmStatus_syscID = " & 4 & " OR stmStatus_syscID = " & 6 & " OR stmStatus_syscID = " & 5 & ")"
                lo_ClsConBldr.BaseQuery = ls_SQLCommand
                lo_ClsConBldr.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                lo_ClsConBldr.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
                lo_ClsConBldr.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
                ls_SQLCommand = lo_ClsConBldr.GetQuery()

                ' A status that is already loaded, for example by wp_GetStatusID, is kept. Only a
                ' zero wl_StatusID is replaced from the period found here.
                If wl_StatusID = 0 Then
                    wl_StatusID = Access.GetSingleValue(ls_SQLCommand)
                End If


                ' Status 4 shows lblStatus, 6 shows lblStatusApproved and 5 shows
                ' lblStatusRejected. Any other value hides all three labels. Every one of these
                ' branches hides picLock.
                If wl_StatusID = 4 Then

                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                    picLock.Visible = False

                ElseIf wl_StatusID = 6 Then

                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                    picLock.Visible = False
                ElseIf wl_StatusID = 5 Then

                    lblStatusRejected.Visible = True
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    picLock.Visible = False
                Else

                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                    picLock.Visible = False

                End If
            Else

                ' When no matching period is found, the three labels are hidden and picLock keeps
                ' its current visibility.
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' wp_GetOTHours.
    ''' This procedure is used to validate Overtime Hours.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetOTHours()

        Dim ls_SQLCommand As String

        Try

            ls_SQLCommand = "SELECT empbasehrs FROM Employee WHERE empID = " & gl_EmpID

            ' A null empbasehrs gives 0 in wd_BaseHrs. IIf evaluates both of its arguments, so the
            ' lookup runs again to supply the non-null value.
            wd_BaseHrs = IIf(IsDBNull(Access.GetSingleValue(ls_SQLCommand)), 0, Access.GetSingleValue(ls_SQLCommand))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ls_SQLCommand = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' wp_Appearance.
    ''' This procedure is used to set Bold Appearance.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_Appearance()

        Dim ld_dateappearance As Date
        Dim lo_Appearance As New Appearance

        Try

            ' The active day is drawn bold when odt_DayTable holds any row and plain when it is
            ' empty. Each call assigns a new Appearance to that day's look, replacing whatever it
            ' had before.
            If odt_DayTable.Rows.Count = 0 Then

                lo_Appearance.FontData.Bold = DefaultableBoolean.False
                ld_dateappearance = umvmMonth.CalendarInfo.ActiveDay.Date
                umvmMonth.CalendarLook.DaysOfYearLook.Item(ld_dateappearance).Appearance = lo_Appearance

            Else

                lo_Appearance.FontData.Bold = DefaultableBoolean.True
                ld_dateappearance = umvmMonth.CalendarInfo.ActiveDay.Date
                umvmMonth.CalendarLook.DaysOfYearLook.Item(ld_dateappearance).Appearance = lo_Appearance

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            lo_Appearance = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' wp_AppearanceHoliday.
    ''' This procedure is used to remove Bold Appearance.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AppearanceHoliday()

        Dim lo_Appearance As New Appearance

        Try

            Dim ld_dateappearance As Date

            ' Follows the same rule as wp_Appearance: the active day is bold when odt_DayTable has
            ' rows and plain when it is empty.
            If odt_DayTable.Rows.Count = 0 Then

                lo_Appearance.FontData.Bold = DefaultableBoolean.False
                ld_dateappearance = umvmMonth.CalendarInfo.ActiveDay.Date
                umvmMonth.CalendarLook.DaysOfYearLook.Item(ld_dateappearance).Appearance = lo_Appearance

            Else

                lo_Appearance.FontData.Bold = DefaultableBoolean.True
                ld_dateappearance = umvmMonth.CalendarInfo.ActiveDay.Date
                umvmMonth.CalendarLook.DaysOfYearLook.Item(ld_dateappearance).Appearance = lo_Appearance

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub


    ''' <summary>
    ''' wp_FillLink.
    ''' This procedure is used to fill links in Grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillLink()

        Dim ls_SQLCommand As String

        Try

            ' grdLink is rebound to the rows whose tmID equals wl_TmID, so wl_TmID must already be
            ' set for the active day.
            ls_SQLCommand = "SELECT ltmID,tmID,ltmFilePath,ltmFileName,ltmNotes  FROM LinkTimesheet WHERE tmID = " & wl_TmID

            grdLink.DataSource = Access.FillStatement(ls_SQLCommand)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ls_SQLCommand = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' wp_FillAttachment.
    ''' This procedure is used to fill Attachment data in grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillAttachment()

        Dim ls_SQLCommand As String

        Try

            ' grdAttachment is rebound to the rows of the current wl_TmID. Its atmFileName column
            ' supplies the file names used to build the DMS and temp paths.
            ls_SQLCommand = "SELECT atmID,tmID,atmFileName,atmNotes  FROM AttachmentTimesheet WHERE tmID = " & wl_TmID

            grdAttachment.DataSource = Access.FillStatement(ls_SQLCommand)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ls_SQLCommand = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' wp_ViewLinkFile.
    ''' This procedure is used to View Link File.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_ViewLinkFile()

        Dim ls_FilePath As String

        Try

            ' An empty grid stops here. Otherwise the stored ltmFilePath of the current row is
            ' opened in place, with no copy made, once the file is found to still exist.
            If grdLink.RowCount = 0 Then

                MsgBox(" Please select file to view.", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If

            If grdLink.RowCount > 0 Then

                ls_FilePath = grdLink.CurrentRow.Cells("ltmFilePath").Value

                If File.Exists(ls_FilePath) Then

                    System.Diagnostics.Process.Start(ls_FilePath)

                Else

                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub

                End If

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Sub

    ''' <summary>
    ''' wp_DeleteLinkFile.
    ''' This procedure is used to Delete Link data from Grid and from Database.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_DeleteLinkFile()


        Dim ls_SQLCommand As String

        Try
            ' The ltmID is read from the current row before the delete. wp_FillLink then rebinds
            ' the grid so the removed row disappears.
            If grdLink.Rows.Count = 0 Then

                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")

            Else

                wl_LinkID = grdLink.Item("ltmID", grdLink.CurrentRow.Index).Value

                ls_SQLCommand = "DELETE FROM LinkTimesheet WHERE ltmID = " & wl_LinkID

                Access.DeleteStatement(ls_SQLCommand)
                wp_FillLink()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' wp_ViewAttFile.
    ''' This procedure is used to View Attachment.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_ViewAttFile()


        Dim ls_DMSPath, ls_NewFile, ls_TempFile As String

        Try
            If grdAttachment.RowCount = 0 Then

                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If

            ' Opening an attachment needs the DMS root to exist. If the root is missing, the user
            ' is told to contact the administrator and nothing is copied.
            ls_DMSPath = DMSPath

            If Not Directory.Exists(ls_DMSPath) Then

                MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "TimeTracker")
                Exit Sub

            End If

            ' If there is no timesheet for the day (wl_TmID of 0 or less), nothing happens and no
            ' message is shown.
            If wl_TmID > 0 Then

                ' For wl_TmID 12 and an atmFileName of a.pdf, the stored file is
                ' DMSPath\TimeTracker_DMS\Timesheet\12\a.pdf and its working copy is
                ' gs_TempDMSFolder\Timesheet\12\a.pdf.
                ls_NewFile = ls_DMSPath & "\TimeTracker_DMS\Timesheet\" & wl_TmID & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value
                ls_TempFile = gs_TempDMSFolder & "\Timesheet\" & wl_TmID & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value

                ' Both paths must resolve inside their base folders, so a file name that climbs
                ' out with .. is refused before any folder is created or any file is copied. The
                ' stored file must stay inside its own timesheet folder, while the copy only has
                ' to stay inside the temp root.
                If Not wf_IsInFolder(ls_DMSPath & "\TimeTracker_DMS\Timesheet\" & wl_TmID, ls_NewFile) OrElse Not wf_IsInFolder(gs_TempDMSFolder, ls_TempFile) Then

                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub

                End If

                If Not Directory.Exists(gs_TempDMSFolder & "\Timesheet\" & wl_TmID) Then

                    ' Creates the per-timesheet temp folder so that File.Copy has a directory to
                    ' write into.
                    Directory.CreateDirectory(gs_TempDMSFolder & "\Timesheet\" & wl_TmID)

                End If

                ' An existing temp copy is opened as it is and is not refreshed; each timesheet has
                ' its own temp folder. File.Copy without overwrite throws on an existing target, so
                ' the copy runs only when no copy exists.
                If File.Exists(ls_TempFile) = True Then

                    System.Diagnostics.Process.Start(ls_TempFile)

                Else
                    System.IO.File.Copy(ls_NewFile, ls_TempFile)
                    System.Diagnostics.Process.Start(ls_TempFile)

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub


    ''' <summary>
    ''' wp_ViewFile.
    ''' This procedure is used to View File.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_ViewFile()

        Dim ls_FilePath As String

        Try

            ' Only the first row of odt_TskLink is used, whatever rows follow it. Its ltmdFilePath
            ' is opened directly once the file is found to exist.
            If odt_TskLink.Rows.Count = 0 Then

                MsgBox(" Please select file to view.", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub

            End If

            If odt_TskLink.Rows.Count > 0 Then

                ls_FilePath = odt_TskLink.Rows(0).Item("ltmdFilePath")

                If File.Exists(ls_FilePath) Then

                    System.Diagnostics.Process.Start(ls_FilePath)

                Else

                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub

                End If

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Sub

    ''' <summary>
    ''' wp_DeleteAttFile.
    ''' This procedure is used to Delete Attachment data from Grid and from Database.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_DeleteAttFile()

        Dim ls_SQLCommand As String

        Try

            ' An empty grid only shows a message. Otherwise the atmID and the file name are both
            ' taken from the current row.
            If grdAttachment.RowCount = 0 Then

                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")

            Else

                wl_AttID = grdAttachment.Item("atmID", grdAttachment.CurrentRow.Index).Value

                ls_SQLCommand = "DELETE FROM AttachmentTimesheet WHERE atmID = " & wl_AttID

                Access.DeleteStatement(ls_SQLCommand)
                ' The file name is read before wp_FillAttachment rebinds the grid, because the
                ' rebind replaces the rows and the current row it comes from. wp_DeleteDMS handles
                ' its own errors, so the grid is refreshed even when the file cannot be removed.
                wp_DeleteDMS(grdAttachment.Item("atmFileName", grdAttachment.CurrentRow.Index).Value)
                wp_FillAttachment()

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' wp_DeleteDMS.
    ''' This procedure is used to Delete File from Folder location.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_DeleteDMS(ByVal FileName As String)

        Dim ls_DMSPath, ls_File As String

        Try

            ls_DMSPath = DMSPath
            ' The file is looked for in the folder of the current wl_TmID, so wl_TmID must still
            ' be the timesheet that the attachment belonged to.
            ls_File = ls_DMSPath & "\TimeTracker_DMS\Timesheet\" & wl_TmID & "\" & FileName

            ' A path that leaves the timesheet folder is skipped without a message, and so is a
            ' file that is already gone.
            If wf_IsInFolder(ls_DMSPath & "\TimeTracker_DMS\Timesheet\" & wl_TmID, ls_File) AndAlso File.Exists(ls_File) Then


                File.Delete(ls_File)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try


    End Sub

    ''' <summary>
    ''' Returns True only when as_Path resolves to something below as_Folder, and letter case is
    ''' ignored. The folder itself fails: for base D:\DMS\12, the path D:\DMS\12 lacks the trailing
    ''' separator that the base is given. Relative inputs are resolved against the process's current
    ''' directory.
    ''' </summary>
    Private Function wf_IsInFolder(ByVal as_Folder As String, ByVal as_Path As String) As Boolean
        ' The trailing separator keeps a sibling folder that shares a prefix from passing. With
        ' base "D:\DMS\Timesheet\12\", the path "D:\DMS\Timesheet\123\a.pdf" is rejected.
        ' GetFullPath resolves ".." segments first, so a file name such as "..\x.doc" is judged by
        ' where it really lands.
        ' The code's backslashes are read as separators where they are not (Mono), as Windows does.
        Dim ls_Base As String = Path.GetFullPath(as_Folder.Replace("\"c, Path.DirectorySeparatorChar)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim ls_Full As String = Path.GetFullPath(as_Path.Replace("\"c, Path.DirectorySeparatorChar))
        Return ls_Full.StartsWith(ls_Base, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' wp_GetStatusID.
    ''' This procedure is used to validate StatusID.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetStatusID()

        Dim lo_ClsConBldr As New ClsConditionBuilder
        Dim ls_SQLCommand As String

        Try

            Dim ls_Date As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ' Loads tmStatus_syscID for the active day's timesheet into wl_StatusID, with a DBNull
            ' result giving 0. It then sets the status labels with the same value rules as
            ' wp_GetStmID.
            ls_SQLCommand = "SELECT tmStatus_syscID FROM Timesheet"
            lo_ClsConBldr.BaseQuery = ls_SQLCommand
            lo_ClsConBldr.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ClsConBldr.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ls_SQLCommand = lo_ClsConBldr.GetQuery()

            wl_StatusID = IIf(IsDBNull(Access.GetSingleValue(ls_SQLCommand)), 0, Access.GetSingleValue(ls_SQLCommand))

            ' A status of 0 hides the labels and leaves picLock as it was.
            If wl_StatusID <> 0 Then

                If wl_StatusID = 4 Then

                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                    picLock.Visible = False

                ElseIf wl_StatusID = 6 Then

                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                    picLock.Visible = False
                ElseIf wl_StatusID = 5 Then

                    lblStatusRejected.Visible = True
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    picLock.Visible = False
                Else

                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                    picLock.Visible = False

                End If

            Else
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False
            End If

            ' Also loads the stmID stored on that timesheet row into wl_StmID, with DBNull giving
            ' 0. This overwrites any value that wp_GetStmID left there.
            lo_ClsConBldr = New ClsConditionBuilder

            ls_SQLCommand = "SELECT stmID FROM Timesheet"
            lo_ClsConBldr.BaseQuery = ls_SQLCommand
            lo_ClsConBldr.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ClsConBldr.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ls_SQLCommand = lo_ClsConBldr.GetQuery()

            wl_StmID = IIf(IsDBNull(Access.GetSingleValue(ls_SQLCommand)), 0, Access.GetSingleValue(ls_SQLCommand))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally

            ls_SQLCommand = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' wp_GetReqLeaveID.
    ''' This procedure is used to validate ReqLeaveID.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetReqLeaveID()

        Dim lo_ClsConBldr As New ClsConditionBuilder

        Try

            Dim ls_Date As String = umvmMonth.CalendarInfo.ActiveDay.Month.Year.YearNumber & "-" & umvmMonth.CalendarInfo.ActiveDay.Month.MonthNumber & "-01"
            Dim ls_SQLCommand As String
            Dim ld_Date As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ' Looks for an approved leave request of this employee whose from and to dates enclose
            ' the active day. rlID is listed first in the select, and a DBNull result leaves
            ' wl_ReqLeave at 0.
            ls_SQLCommand = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            lo_ClsConBldr.BaseQuery = ls_SQLCommand
            lo_ClsConBldr.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, Nothing, True)
            lo_ClsConBldr.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, Nothing, True)
            lo_ClsConBldr.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_ClsConBldr.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, Nothing, True)
            ls_SQLCommand = lo_ClsConBldr.GetQuery()

            wl_ReqLeave = IIf(IsDBNull(Access.GetSingleValue(ls_SQLCommand)), 0, Access.GetSingleValue(ls_SQLCommand))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

#End Region

End Class
