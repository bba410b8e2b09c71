' This main MDI window opens the time-tracking child forms from its menu and handles backups and
' exit. Each child-form handler creates its form only while its shared variable is Nothing;
' otherwise it focuses the open instance. A backup resolves a folder from the INI settings, asking
' for one if needed, then zips the Db folder under the data path into a timestamped .bup file
' inside a month folder. Both menu Exit and closing the window offer a backup, and
' mb_ExitBackupOffered stops the second prompt when menu Exit has already asked.
Imports System.IO
Imports System.ComponentModel

Public Class frmmainMyEdition

    ''' <summary>
    ''' Set by tsmExit_Click before it calls Application.Exit, so the Closing handler that runs
    ''' during that exit returns without prompting again.
    ''' </summary>
    Private mb_ExitBackupOffered As Boolean

    Private Sub tsmProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProject.Click
        Try
            ' The child form is created and given this window as its MDI parent only while the
            ' shared variable is Nothing. The other menu handlers below follow the same pattern
            ' with their own variables.
            If IsNothing(objfrmProject) = True Then
                objfrmProject = New frmProject
                objfrmProject.MdiParent = Me
                objfrmProject.Show()
            Else
                ' Focusing the existing instance brings it forward instead of opening a duplicate
                ' child window.
                objfrmProject.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmProject_Click()")
        End Try
    End Sub

    Private Sub tsmWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmWork.Click
        Try
            If IsNothing(objfrmWork) = True Then
                objfrmWork = New frmWork
                objfrmWork.MdiParent = Me
                objfrmWork.Show()
            Else
                objfrmWork.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmWork_Click()")
        End Try
    End Sub

    Private Sub tsmTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTask.Click
        Try

            If IsNothing(objfrmTask) = True Then
                objfrmTask = New frmTask
                objfrmTask.MdiParent = Me
                objfrmTask.Show()
            Else
                objfrmTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmTask_Click()")
        End Try
    End Sub

    Private Sub tsmSubTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSubTask.Click
        Try
            If IsNothing(objfrmSubTask) = True Then
                objfrmSubTask = New frmSubTask
                objfrmSubTask.MdiParent = Me
                objfrmSubTask.Show()
            Else
                objfrmSubTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmSubTask_Click()")
        End Try
    End Sub
    Private Sub tsmEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEmployee.Click
        Try
            If IsNothing(objfrmMyEmployee) = True Then
                objfrmMyEmployee = New frmMyEmployee
                objfrmMyEmployee.MdiParent = Me
                objfrmMyEmployee.Show()
            Else
                objfrmMyEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmEmployee_Click()")
        End Try
    End Sub
    Private Sub tsmMyTimeSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyTimeSheet.Click
        Try
            If IsNothing(objfrmTimeSheet) = True Then
                objfrmTimeSheet = New frmTimeSheet
                objfrmTimeSheet.MdiParent = Me
                objfrmTimeSheet.Show()
            Else
                objfrmTimeSheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmMyTimeSheet_Click()")
        End Try
    End Sub

    Private Sub tsmMyMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyMonthview.Click
        Try
            If IsNothing(objfrmMonthview) = True Then
                objfrmMonthview = New frmMonthView
                objfrmMonthview.MdiParent = Me
                objfrmMonthview.Show()
            Else
                objfrmMonthview.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmMyMonthview_Click()")
        End Try
    End Sub
    Private Sub tsmMyReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyReports.Click
        Try
            If IsNothing(objfrmReports) = True Then
                objfrmReports = New frmReports
                objfrmReports.MdiParent = Me
                objfrmReports.Show()
            Else
                objfrmReports.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmMyReports_Click(")
        End Try
    End Sub
    Private Sub tsmBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBackup.Click
        Try
            ' The Boolean result is ignored here. Failures inside the backup are reported by its
            ' own handlers, so this Catch sees only errors outside them.
            wp_BackUp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmBackup_Click()")
        End Try
    End Sub
    Private Sub tsmRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRestore.Click
        Try
            wp_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmRestore_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the backup folder, then hands it to the overload that writes the archive. It
    ''' returns True only when the stored folder already existed. After a newly chosen folder it
    ''' reaches the end without a Return and gives the default False, as it also does when the user
    ''' answers No.
    ''' </summary>
    Private Function wp_BackUp() As Boolean
        Dim ls_BackupPath As String
        Try
            ls_BackupPath = wf_ReadIni_BackupPath()
            If Directory.Exists(ls_BackupPath) = False Then
                If MessageBox.Show("Backup path not set." & vbCrLf & _
                    "To continue with backup please select a Backup Path" & vbCrLf & vbCrLf & _
                    "Do you wish to continue ?", _
                    "Backup path not defined", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' The dialog returns an empty string on cancel and Nothing on error. VB
                    ' compares both equal to "", so either case ends in the warning below.
                    ls_BackupPath = wf_ShowBackupDialog()
                    If ls_BackupPath <> "" Then
                        ' The chosen folder is saved to the INI first and then read back, so the
                        ' archive goes to the stored value.
                        wf_WriteINI_BackupPath(ls_BackupPath)
                        wp_BackUp(wf_ReadIni_BackupPath())
                    Else
                        MsgBox("Please set the Backup Path.", vbExclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                ' Reads the INI again rather than reusing ls_BackupPath, although both come from
                ' the same setting.
                wp_BackUp(wf_ReadIni_BackupPath())
                Return True
            End If
            ls_BackupPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Builds the archive path as BackupPath\&lt;month
    ''' folder&gt;\TimeTrackerBup_&lt;date&gt;_&lt;time&gt;.bup from the current clock. It then
    ''' compresses the Db folder under the path from wf_ReadINI_DBPath into that file and reports
    ''' the full file name.
    ''' </summary>
    Private Sub wp_BackUp(ByVal BackupPath As String)
        Try

            Dim ls_CurrentDate As String
            Dim ls_DbPath As String
            Dim ls_CurrentTime As String
            Dim _zipHelper As KellermanSoftware.SharpZipWrapper.ZipHelper
            Dim ls_FileName As String

            ls_CurrentDate = Date.Now.ToShortDateString
            ls_CurrentTime = Date.Now.ToLongTimeString
            ls_DbPath = wf_ReadINI_DBPath() & "\Db"
            _zipHelper = New KellermanSoftware.SharpZipWrapper.ZipHelper
            ' The "MMMM/yy" format gives the full month name and a two-digit year. Any slash in
            ' the result becomes a hyphen, so the month folder is a single level named like
            ' <Month>-<yy>.
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
            ' Only the first backup in a month creates the month folder. Later backups that month
            ' reuse it.
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If

            ' The short date and long time follow regional settings. Slashes and colons are
            ' swapped for underscores because file names cannot contain them, while other
            ' separators such as dots or spaces pass through unchanged.
            ls_CurrentDate = ls_CurrentDate.Replace("/", "_")
            ls_CurrentTime = ls_CurrentTime.Replace(":", "_")

            ls_FileName = BackupPath & "\TimeTrackerBup_" & ls_CurrentDate & "_" & ls_CurrentTime & ".bup"
            wp_CheckValidFileName(ls_FileName, ls_FileName)

            ' Every file matching *.* in the Db folder is added to the archive named above.
            _zipHelper.AddFilesToZip(ls_FileName, ls_DbPath, "*.*", True)
            MsgBox("Backup done Successfully ! " & vbCrLf & "File Name: " & ls_FileName, MsgBoxStyle.Information, "Backup Successful")


            ls_CurrentDate = Nothing
            ls_CurrentTime = Nothing
            ls_FileName = Nothing
            BackupPath = Nothing
            _zipHelper = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns SelectedPath whether the user pressed OK or Cancel. With a new dialog a cancel
    ''' yields an empty string, which wp_BackUp treats as no selection.
    ''' </summary>
    Private Function wf_ShowBackupDialog() As String
        Try
            Dim _objFolderDialog As FolderBrowserDialog

            _objFolderDialog = New FolderBrowserDialog
            ' Using disposes the dialog even though Return leaves from inside the block.
            Using _objFolderDialog
                _objFolderDialog.ShowDialog()
                Return _objFolderDialog.SelectedPath
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wf_ShowBackupDialog()")
        End Try
    End Function
    ''' <summary>
    ''' Wraps Directory.Exists. If an exception occurs, the message is shown and the default False
    ''' is returned, so wp_BackUp then tries to create the folder.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If Directory.Exists(FilePath) = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function
    Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
        Try
            wp_CheckValidFileName = ""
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
    End Function
    ''' <summary>
    ''' Reads the highest davID in the DataVersion table and returns True only when it equals 102.
    ''' An empty result, a different value or a failed query all give False.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        Dim _dt As DataTable = New DataTable
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            clsDataStore.Access.FillStatement_Temp(ls_SQL, _dt)
            If _dt.Rows.Count > 0 Then
                If 102 = _dt.Rows(0).Item("MAXDavID") Then
                    Return True

                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wf_IsValidDataVersion()")
        Finally
            _dt = Nothing
            ls_SQL = Nothing

        End Try
    End Function


    Private Sub tsmWwwspinsocom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmWwwspinsocom.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor shows while the shell starts the page. wp_ProcessInfo catches its
            ' own errors, so the arrow cursor is restored afterwards.
            wp_ProcessInfo("http://www.galbetia.com/?Source_TimeTracker_Beta_exe")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmWwwspinsocom_Click()")
        End Try
    End Sub

    Private Sub tsmWwwspinsocomTT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmWwwspinsocomTT.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.galbetia.com/TimeTracker?Source_TimeTracker_Beta_exe")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmWwwspinsocomTT_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Because UseShellExecute is True, the string is opened by the shell, so a web address
    ''' launches the default browser. Disposing the Process object releases only this handle and
    ''' leaves the started program running.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim Process As New Process
            Dim info As New ProcessStartInfo

            info.FileName = ProcessName
            info.UseShellExecute = True
            info.WindowStyle = ProcessWindowStyle.Maximized
            Process.StartInfo = info
            Process.Start()
            Process.Dispose()
            info = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_ProcessInfo()")
        End Try
    End Sub
    ''' <summary>
    ''' The flag is set before the prompt so that the Closing event raised by Application.Exit does
    ''' not ask again. Exit follows whether the backup succeeded or not.
    ''' </summary>
    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Me.Cursor = Cursors.WaitCursor
        mb_ExitBackupOffered = True
        Try
            If MessageBox.Show("Do you wish to take backup now ?", "Backup Reminder", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                wp_BackUp()
                Application.Exit()
            Else
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmExit_Click()")
        End Try
        ' Restores the cursor in case Application.Exit returns while the window is still open.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' When lg_LicenseType is 0, closing the main window also opens a web page through the shell
    ''' and ends the application.
    ''' </summary>
    Private Sub frmmainMyEdition_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If lg_LicenseType = 0 Then
                Me.Cursor = Cursors.WaitCursor
                wp_ProcessInfo("http://www.galbetia.com/TimeTracker/?Source_TimeTracker_My_exe")
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the title from shared version and employee globals. For example, versions "2", "1"
    ''' and "5" with employee "&lt;name&gt;" give "TimeTracker - 2 R 1.5 My Edition
    ''' [&lt;name&gt;]", with two spaces before the bracket because both pieces add one.
    ''' </summary>
    Private Sub frmmainMyEdition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Text = "TimeTracker - " & _
            gs_MajorVer & " R " & _
            gs_MinorVer & "." & _
            gs_BuildVer & " My Edition " & _
            " [" & gs_EmpName & "]"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Covers closes that do not come through the Exit menu, such as the title-bar button. It
    ''' prompts only if the Exit menu has not already done so. e.Cancel is never set, so the window
    ''' closes whichever answer is given.
    ''' </summary>
    Private Sub frmmainMyEdition_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            If mb_ExitBackupOffered Then Exit Sub
            If MessageBox.Show("Do you wish to take backup now ?", "Backup Reminder", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The backup runs before Application.Exit, so its message boxes appear while the
                ' window is still open.
                wp_BackUp()
                Application.Exit()
            Else
                Application.Exit()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
