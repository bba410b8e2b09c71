' Gives the main MDI form its pending-approval query, its help and web menu handlers, and its
' zip-based backup and restore of the database folder and the DMS attachment folder. The backup
' handlers check BasCommon.BackupEnable first. A parameterless routine then makes sure a backup
' folder exists, asking for one with a folder dialog when it does not, and passes it to an
' overload that zips the source folder into a month-named subfolder under a time-stamped .bup
' name. The DMS restore extracts a chosen .bup archive into a temporary folder and only then swaps
' it in for the live attachment folder. Every handler catches its own exceptions and reports them
' in a message box titled TimeTracker, and each handler that shows the wait cursor sets it back
' afterwards.
Imports System.IO

Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

#Region "Declaration"
#End Region

#Region "Private Procedures"


#Region "Private Functions"
    ''' <summary>
    ''' This method is used to retrieve the records from the database for the popup form.
    ''' </summary>
    Private Sub wp_GetCntForPopup()
        ' The query is nine SELECT branches joined by UNION ALL. Each branch returns the same six
        ' columns (From, To, Approval For, From Date, To Date, Status), so the branches line up.
        ' The literal Approval For text tells which table a row came from, and Forgot Timesheet
        ' rows use their single timesheet date as both From Date and To Date.
        Dim strQuery As String
        ' The first four branches take the current user's own expense, timesheet, leave and
        ' forgot-timesheet rows with status ID 5 and put the reporting manager (alias E) under
        ' From. The next four take rows of employees whose reporting manager is gl_EmpID with
        ' status ID 4 and reverse the roles, so the employee is under From. The last takes the
        ' user's own forgot-timesheet rows with status ID 6 whose ftrModifiedDate is still null.
        ' LEFT JOINs keep a request even when its status or manager row is missing, leaving those
        ' names null, and the joins are nested in parentheses as Access SQL requires.
        Try
            'Employee Query
            strQuery = "SELECT e.empName AS [From]," & _
                        "Employee.empName AS [To]," & _
                        "'Expense' AS [Approval For], " & _
                        "seFromDate AS [From Date]," & _
                        "seToDate AS [To Date]," & _
                        "sysChild.syscName AS [Status] " & _
                        " FROM ((SubmitExpense " & _
                        " LEFT JOIN sysChild ON SubmitExpense.seStatus_syscID = sysChild.syscID) " & _
                        " LEFT JOIN Employee ON SubmitExpense.empID = Employee.empID) " & _
                        " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE SubmitExpense.empID = " & gl_EmpID & _
                        " AND seStatus_syscID = " & 5 & _
                        " UNION ALL   " & _
                        "SELECT e.empName AS [From]," & _
                        "Employee.empName AS [To]," & _
                        "'Timesheet' AS [Approval For], " & _
                        " stmFromDate AS [From Date]," & _
                        "stmToDate AS [To Date]," & _
                        "sysChild.syscName  AS [Status] " & _
                        " FROM ((SubmitTimesheet  " & _
                        " LEFT JOIN sysChild ON SubmitTimesheet.stmStatus_syscID = SysChild.syscID) " & _
                        " LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID) " & _
                        " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE SubmitTimesheet.empID = " & gl_EmpID & _
                        " AND stmStatus_syscID = " & 5 & _
                        " UNION ALL   " & _
                        "SELECT e.empName AS [From]," & _
                        "Employee.empName AS [To]," & _
                        "'Leave' AS [Approval For], " & _
                        " rlFromDate AS [From Date]," & _
                        "rlToDate AS [To Date]," & _
                        "sysChild.syscName AS [Status] " & _
                        " FROM ((RequestLeave  " & _
                        " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = SysChild.syscID) " & _
                        " LEFT JOIN Employee ON RequestLeave.empID = Employee.empID) " & _
                        " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE RequestLeave.empID = " & gl_EmpID & _
                        " AND rlStatus_syscID = " & 5 & _
                        " UNION ALL " & _
                        " SELECT e.empName AS [From]," & _
                        "Employee.empName AS [To]," & _
                        "'Forgot Timesheet' AS [Approval For]," & _
                        "ftrTimesheetDate AS [From Date], " & _
                        "ftrTimesheetDate AS [To Date]," & _
                        "sysChild.syscName AS [Status] " & _
                        " FROM ((ForgotTimesheetRequest " & _
                        " LEFT JOIN SysChild ON ForgotTimesheetRequest.ftrStatus_syscID=sysChild.syscID) " & _
                        " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID)" & _
                        " LEFT JOIN Employee AS E ON e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE ForgotTimesheetRequest.empID = " & gl_EmpID & _
                        " AND ftrStatus_syscID = " & 5 & _
                        " UNION ALL " & _
                        " SELECT Employee.empName AS [From]," & _
                        "e.empName AS [To], " & _
                        "'Expense' AS [Approval For], " & _
                        "seFromDate AS [From Date],seToDate AS [To Date], " & _
                        "sysChild.syscName AS [Status] " & _
                        " FROM ((SubmitExpense " & _
                        " LEFT JOIN sysChild ON SubmitExpense.seStatus_syscID = sysChild.syscID) " & _
                        " LEFT JOIN Employee ON submitExpense.empID = Employee.empID) " & _
                        " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE(Employee.empReportingMngr_empID = " & gl_EmpID & _
                        " AND seStatus_syscID = " & 4 & ")" & _
                        " UNION ALL   " & _
                        "SELECT Employee.empName AS [From],e.empName AS [To], " & _
                        "'Timesheet' AS [Approval For], " & _
                        "stmFromDate AS [From Date],stmToDate AS [To Date], " & _
                        "sysChild.syscName  AS [Status] " & _
                        " FROM ((SubmitTimesheet " & _
                        " LEFT JOIN sysChild ON SubmitTimesheet.stmStatus_syscID = SysChild.syscID) " & _
                        " LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID) " & _
                        " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE(Employee.empReportingMngr_empID = " & gl_EmpID & _
                        " AND stmStatus_syscID = " & 4 & ")" & _
                        " UNION ALL   " & _
                        "SELECT Employee.empName AS [From]," & _
                        "e.empName AS [To], " & _
                        "'Leave' AS [Approval For], " & _
                        "rlFromDate AS [From Date],rlToDate AS [To Date]," & _
                        "sysChild.syscName  AS [Status] " & _
                        " FROM ((RequestLeave " & _
                        " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = SysChild.syscID) " & _
                        " LEFT JOIN Employee ON RequestLeave.empID = Employee.empID) " & _
                        " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE Employee.empReportingMngr_empID = " & gl_EmpID & _
                        " AND rlStatus_syscID = " & 4 & _
                        " UNION ALL " & _
                        " SELECT Employee.empName AS [From],e.empName AS [To]," & _
                        "'Forgot Timesheet' AS [Approval For]," & _
                        "ftrTimesheetDate AS [From Date], " & _
                        "ftrTimesheetDate AS [To Date]," & _
                        "sysChild.syscName AS [Status] " & _
                        " FROM (( ForgotTimesheetRequest " & _
                        " LEFT JOIN syschild ON ForgotTimesheetrequest.ftrStatus_syscID = syschild.syscID) " & _
                        " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID)" & _
                        " LEFT JOIN Employee AS E ON e.empID = Employee.empReportingMngr_empID " & _
                        " WHERE Employee.empReportingMngr_empID = " & gl_EmpID & _
                        " AND ftrStatus_syscID = " & 4 & _
                        " UNION ALL " & _
                        " SELECT Employee.empName AS [From],e.empName AS [To]," & _
                        "'Forgot Timesheet' AS [Approval For],ftrTimesheetDate AS [From Date], " & _
                        "ftrTimesheetDate AS [To Date],sysChild.syscName AS [Status]" & _
                        " FROM ((ForgotTimesheetRequest" & _
                        " LEFT JOIN sysChild ON ForgotTimesheetRequest.ftrStatus_syscID = Syschild.syscID)" & _
                        " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID)" & _
                        " LEFT JOIN Employee AS E on e.empID = Employee.empReportingMngr_empID" & _
                        " WHERE ForgotTimesheetRequest.empID = " & gl_EmpID & _
                        " AND ftrStatus_syscID = " & 6 & _
                        " AND ftrModifiedDate IS NULL"
            ' Runs the whole statement once and fills the form-level odt_Popup table with the
            ' combined rows.
            clsDataStore.Access.FillStatement(strQuery, odt_Popup)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Keeps a single wizard window in the objfrmWizard field. The first click builds it as an MDI
    ''' child of ow_Main, and later clicks only bring it to the front while the field still holds
    ''' it.
    ''' </summary>
    Private Sub WizardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WizardToolStripMenuItem.Click
        Try
            If IsNothing(objfrmWizard) Then
                objfrmWizard = New frmWizard
                objfrmWizard.MdiParent = ow_Main
                objfrmWizard.Show()
            Else
                objfrmWizard.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiPendingTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPendingTask.Click
        Try
            ' frmPopup here is the form's default instance, so repeated clicks show the same
            ' window while it is open instead of creating new ones.
            frmPopup.MdiParent = ow_Main
            frmPopup.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCreateDatabase.Click
        Try
            ' Uses the default frmCreateDatabase instance as an MDI child of ow_Main, in the same
            ' way as the pending-task handler.
            frmCreateDatabase.MdiParent = ow_Main
            frmCreateDatabase.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is shown while wp_ProcessInfo handles the web address. Because the Catch
    ''' swallows any exception, the arrow cursor is restored afterwards in every case.
    ''' </summary>
    Private Sub tsmiGalbetia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGalbetia.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ProcessInfo("http://www.vendorweb.example/index.htm?Source=TimeTracker_Lite")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern as the handler above, with a different web address.
    ''' </summary>
    Private Sub tsmiwwwTT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiwwwTT.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_ProcessInfo("http://www.vendor.example/Time_Tracker/Index.htm?Source=TimeTracker_Lite")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern again, with a third web address.
    ''' </summary>
    Private Sub tsmiOTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOTV.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_ProcessInfo("http://www.vendorweb.example/Time_tracker_Lite/Index.htm#Video")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Backup Restoration"

    ''' <summary>
    ''' Backup runs only when BasCommon.BackupEnable is set, and the Boolean returned by wp_BackUp
    ''' is not used here.
    ''' </summary>
    Private Sub tsmiBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBackup.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If BasCommon.BackupEnable = True Then
                wp_BackUp()
            Else
                MsgBox("Please set the Backup path", MsgBoxStyle.Critical, "TimeTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Unlike the backup handler, restore is not gated on BasCommon.BackupEnable.
    ''' </summary>
    Private Sub tsmiRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRestore.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#Region "Backup"

    ''' <summary>
    ''' Makes sure a backup folder exists before zipping the database. When BackupPath names an
    ''' existing directory, the overload runs at once and True is returned. Otherwise the user is
    ''' asked to choose a folder, which is stored in the settings table and in BackupPath before the
    ''' overload runs. Answering No does nothing further, and cancelling the folder dialog returns
    ''' False after a warning.
    ''' </summary>
    Private Function wp_BackUp() As Boolean
        Try
            Dim strBupPath As String = BackupPath
            ' Directory.Exists is False both for an unset path and for a folder that has since
            ' been deleted or moved, so either case leads to the prompt.
            If Directory.Exists(strBupPath) = False Then
                ' If a backup path is not set first check whether the 
                'directory exists or not then ask the user to set a path for
                'backup. OK will present a FolderBrowserDialog.
                Dim response As Boolean = (MessageBox.Show("Backup path not set." & vbNewLine & _
                    "To continue with backup please select a Backup Path" & vbNewLine & vbNewLine & _
                    "Do you wish to continue ?", "Backup path not defined", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes)

                If response = True Then
                    Dim strPath As String = wp_ShowBackupDialog()
                    ' An empty path means the dialog was cancelled or nothing was chosen, and then
                    ' the settings row is left unchanged.
                    If strPath <> "" Then
                        ' Single quotes in the chosen path are doubled so the path stays one SQL
                        ' string literal. The row updated is the one with sspID 5, which stores
                        ' the path in sscText1.
                        Dim strQuery As String = "UPDATE SystemSettingsChild " & _
                           "SET sscText1 = '" & strPath.Replace("'", "''") & "' " & _
                           "WHERE sspID = " & 5

                        clsDataStore.Access.UpdateStatement(strQuery)
                        ' Updating BackupPath as well means later backups in this session find the
                        ' directory without prompting again.
                        BackupPath = strPath
                        ' Passing an argument selects the String overload, which does the actual
                        ' zipping.
                        wp_BackUp(BackupPath)
                    Else
                        MsgBox("Please set the Backup Path.", MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                'File backup of database to the backup path set by the user
                wp_BackUp(BackupPath)
                Return True
            End If

            strBupPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Function

    ''' <summary>
    ''' Opens a folder browser dialog.
    ''' </summary>
    ''' <returns>path selected from the dialog</returns>
    Private Function wp_ShowBackupDialog() As String
        ' The Using block disposes the dialog once the selected path has been read, even though
        ' Return leaves from inside it.
        Using dlgFolderBrowse As New System.Windows.Forms.FolderBrowserDialog
            ' The DialogResult is ignored. The caller tells a cancel apart only by the returned
            ' path being empty, which is what SelectedPath holds when nothing was picked.
            dlgFolderBrowse.ShowDialog()
            Return dlgFolderBrowse.SelectedPath
        End Using
    End Function

    ''' <summary>
    ''' This function is used for compressing the data into the given path
    ''' and file type defined by the user
    ''' </summary>
    Private Sub wp_BackUp(ByVal BackupPath As String)
        ' Reads the database folder from the INI path and builds a month subfolder under the given
        ' path, creating it if needed. It then zips every file under the database folder into a
        ' new .bup archive named after the current date and time.
        Try
            Dim strUpdateDate, strCurrFol As String
            Dim strFileName, strUpdateTime As String

            ' Fetches the current date and time
            strUpdateDate = Date.Now.ToShortDateString
            ' Date and time are read separately from Date.Now, so they follow the current
            ' culture's short date and long time formats.
            strUpdateTime = Date.Now.ToLongTimeString

            'Gets the current location of the database
            strCurrFol = modConnection.wf_ReadINI_DBPath() & "\DB"

            Dim objZip As New KellermanSoftware.SharpZipWrapper.ZipHelper
            'Location where the backup file would be stored
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")

            ' The month folder is created on first use, so each month's backups collect in their
            ' own subfolder named by the full month name, a dash and the two-digit year.
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If

            ' Slashes and colons are not allowed in Windows file names, so they become
            ' underscores. For example, a long time of 3:07:09 PM turns into 3_07_09 PM.
            strUpdateDate = strUpdateDate.Replace("/", "_")
            strUpdateTime = strUpdateTime.Replace(":", "_")

            ' The time stamp is taken to the second, so names differ unless two backups start
            ' within the same second.
            strFileName = BackupPath & "\" & "TimeTrackerBup_" & strUpdateDate & "_" & strUpdateTime & ".bup"

            ' The same variable is passed as both arguments. NewFileName is ByRef, so whatever the
            ' method assigns to it replaces strFileName.
            wp_CheckValidFileName(strFileName, strFileName)

            ' Zips the files matching *.* found in the database folder into the archive named
            ' strFileName.
            objZip.AddFilesToZip(strFileName, strCurrFol, "*.*", True, "")
            MsgBox("Backup done Successfully ! " & vbNewLine & "File Name: " & strFileName, _
                    MsgBoxStyle.Information, "Backup Successful")

            strUpdateDate = Nothing
            strUpdateTime = Nothing
            strFileName = Nothing
            BackupPath = Nothing
            objZip = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub


#End Region

#Region "Check Directory"
    ''' <summary>
    ''' This method will check the given directory path exists or not.
    ''' </summary>
    ''' <param name="FilePath">File Path or Directory path</param>
    ''' <returns>Returns boolean value</returns>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean

        Try
            ' Directory.Exists returns False, rather than throwing, for an empty, null or
            ' malformed path, so the method returns False for those as well.
            If Directory.Exists(FilePath) = False Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Function

#End Region

#Region "Check Valid File Name"
    ''' <summary>
    ''' Called by both backup overloads, with the archive name as OldFileName and the same variable
    ''' as the ByRef NewFileName.
    ''' </summary>
    Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
        Dim err_message As String = ""
        Try
            OldFileName.Replace("&", " ")
            OldFileName.Replace("/", " ")
            OldFileName.Replace("*", " ")
            OldFileName.Replace(".", " ")
            OldFileName.Replace("(", " ")
            OldFileName.Replace(")", " ")
            OldFileName.Replace("@", " ")
            OldFileName.Replace("$", " ")
            NewFileName = OldFileName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return err_message

    End Function

#End Region


#Region "Checks The Data Version in the Back Up File."
    ''' <summary>
    ''' This function checks the Data Version in the back up File.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        ' Reads the highest davID in the DataVersion table through FillStatement_Temp and accepts
        ' only when it equals 102. An empty result or an exception ends the function without a
        ' Return, which yields False.
        Dim odt_Check As New DataTable
        Dim strQuery As String
        Try
            strQuery = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            clsDataStore.Access.FillStatement_Temp(strQuery, odt_Check)
            If odt_Check.Rows.Count > 0 Then
                If 102 = odt_Check.Rows(0).Item("MAXDavID") Then
                    'Version Matched
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            odt_Check = Nothing
            strQuery = Nothing
        End Try
    End Function

#End Region

#End Region

#Region "DMS Backup and Restore"

    ''' <summary>
    ''' Same gate as the database backup: BasCommon.BackupEnable must be set before wp_DMSBackup
    ''' runs.
    ''' </summary>
    Private Sub tsmiAttBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAttBackup.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If BasCommon.BackupEnable = True Then
                wp_DMSBackup()
            Else
                MsgBox("Please set the Backup path", MsgBoxStyle.Critical, "TimeTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' As with the database restore, no BackupEnable check is made before restoring attachments.
    ''' </summary>
    Private Sub tsmiAttRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAttRestore.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_DMS_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "DMS Backup"
    ''' <summary>
    ''' Same flow as wp_BackUp, except that a folder picked here is used for this run only. It is
    ''' not written to the settings table or to BasCommon.BackupPath, so the next DMS backup prompts
    ''' again if the stored path is still missing.
    ''' </summary>
    Private Function wp_DMSBackup() As Boolean
        Try
            Dim strBupPath As String = BasCommon.BackupPath
            If Directory.Exists(strBupPath) = False Then
                ' If a backup path is not set first check whether the 
                'directory exists or not then ask the user to set a path for
                'backup. OK will present a FolderBrowserDialog.
                Dim response As Boolean = (MessageBox.Show("DMS path not set." & vbNewLine & _
                                           "To continue with backup please select a Backup Path" & vbNewLine & vbNewLine & _
                                           "Do you wish to continue ?", "DMS path not defined", MessageBoxButtons.YesNo, _
                                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes)

                If response = True Then
                    strBupPath = wp_ShowBackupDialog()
                    If strBupPath <> "" Then
                        wp_DMSBackup(strBupPath)
                    End If
                End If
            Else
                'DMS Backup to the backup path set by the user
                wp_DMSBackup(strBupPath)
                ' The cursor is set back here as well, and the calling handler sets it again after
                ' this returns.
                Me.Cursor = Cursors.Arrow
                Return True
            End If
            strBupPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Function

    ''' <summary>
    ''' Mirrors the database backup overload, but zips the TimeTracker_DMS folder under DMSPath and
    ''' names the archive with the prefix TimeTracker_DMS_ followed by the date and time.
    ''' </summary>
    Private Sub wp_DMSBackup(ByVal BackupPath As String)
        Try
            Dim strUpdateDate, strCurrFol As String
            Dim strFileName, strUpdateTime As String
            ' Fetches the current date and time
            strUpdateDate = Date.Now.ToShortDateString
            strUpdateTime = Date.Now.ToLongTimeString
            strCurrFol = DMSPath & "\TimeTracker_DMS"

            Dim objZip As New KellermanSoftware.SharpZipWrapper.ZipHelper
            'Location where the backup file would be stored
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")

            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If

            strUpdateDate = strUpdateDate.Replace("/", "_")
            strUpdateTime = strUpdateTime.Replace(":", "_")

            ' When both backups use the same backup folder, their archives share the .bup
            ' extension and the month folders, so only the name prefix tells them apart.
            strFileName = BackupPath & "\" & "TimeTracker_DMS_" & strUpdateDate & "_" & strUpdateTime & ".bup"

            wp_CheckValidFileName(strFileName, strFileName)

            objZip.AddFilesToZip(strFileName, strCurrFol, "*.*", True, "")
            MsgBox("Backup done Successfully ! " & vbNewLine & "File Name: " & strFileName, _
                    MsgBoxStyle.Information, "Backup Successful")

            strUpdateDate = Nothing
            strUpdateTime = Nothing
            strFileName = Nothing
            BackupPath = Nothing
            objZip = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Restore"
    ''' <summary>
    ''' Restores the attachment folder DMSPath\TimeTracker_DMS from a .bup archive the user picks.
    ''' </summary>
    Private Sub wp_DMS_Restore()
        Try

            Dim strOpenFile As String
            Dim ofDialog As New OpenFileDialog
            ofDialog.RestoreDirectory = True
            ' The dialog starts in BasCommon.BackupPath and lists only .bup files.
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            ofDialog.InitialDirectory = BasCommon.BackupPath
            ofDialog.Filter = "Galbetia Bup Files(*.bup)|*.bup"
            ofDialog.ShowDialog()

            ' FileName stays empty when the dialog is cancelled, so nothing on disk is touched.
            If ofDialog.FileName = "" Then
                Exit Sub
            End If

            Dim objZip As New KellermanSoftware.SharpZipWrapper.ZipHelper
            strOpenFile = ofDialog.FileName

            ' The archive is extracted into a separate folder first. Only when that succeeds is the
            ' old folder, if any, replaced, so no file absent from the archive survives the
            ' restore. If extraction fails, the previous attachments are kept.
            Dim strTempFolder As String = DMSPath & "\TimeTracker_DMS_" & Path.GetRandomFileName()
            ' GetRandomFileName gives a fresh folder name next to the live folder, so extraction
            ' never lands in an existing directory. It also keeps the later Directory.Move on the
            ' same volume, which Move requires.
            Directory.CreateDirectory(strTempFolder)
            Try
                objZip.ExtractFilesFromZip(strOpenFile, strTempFolder, "")
            Catch
                ' Removes the partial extraction before rethrowing, so the outer Catch reports the
                ' error and the live folder is not touched.
                Directory.Delete(strTempFolder, True)
                Throw
            End Try

            ' Directory.Move needs the target name to be free, so the old folder has to be deleted
            ' first.
            If Directory.Exists(DMSPath & "\TimeTracker_DMS") Then
                Directory.Delete(DMSPath & "\TimeTracker_DMS", True)
            End If
            Directory.Move(strTempFolder, DMSPath & "\TimeTracker_DMS")

            ' This message is reached only after the extraction, the delete and the move have all
            ' succeeded.
            MsgBox("File restoration successful. ", MsgBoxStyle.Information, "Restoration Successful")
            Try
                objZip = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#End Region

    Private Sub tsmiGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGettingStarted.Click
        Dim path As String = String.Empty
        Try
            ' The help document is looked up under sl_ApplicationPath\Help, and a missing file
            ' gets a message instead of an exception.
            path = sl_ApplicationPath & "\Help\Getting Started-TimeTracker.doc"
            If File.Exists(path) = True Then
                ' Process.Start with a document path opens it in whatever program the system
                ' associates with .doc files.
                Process.Start(path)
            Else
                MsgBox("Specified file not found", MsgBoxStyle.Critical, "TimeTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
