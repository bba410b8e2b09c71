' The program's main window is an MDI frame, and its menu items open the other windows inside it
' as child windows. Each window handler keeps one instance in a shared ObjectForm field: it builds
' and shows the form the first time, and later clicks focus that same form. The admin items zip
' the database folder into a dated file under a per-month backup folder, restore, wipe most tables
' after a warning, and open the password and INI settings dialogs. On load the caption and some
' menus are set from the edition and from whether the signed-in employee ID is -1. On close, a
' temporary folder is deleted, a license check runs, and the program exits.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Nearly every handler here sets the wait cursor first and restores the arrow after its Try block.
''' Because the Catch only shows a message and never rethrows, the cursor comes back even after an
''' error.
''' </summary>
Public Class frmMain

#Region "Master"

    ''' <summary>
    ''' Opens the parameter window as an MDI child. ObjectForm.objfrmParameter is the only record of
    ''' the open instance: while it holds a form, a click brings that form forward instead of
    ''' building a second copy. The handlers below repeat this pattern, each with its own ObjectForm
    ''' field.
    ''' </summary>
    Private Sub tsmParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmParameter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmParameter) Then
                ObjectForm.objfrmParameter = New frmParameter
                ' MdiParent has to be set before Show so the window opens inside this frame
                ' instead of as a separate top-level window.
                ObjectForm.objfrmParameter.MdiParent = Me
                ObjectForm.objfrmParameter.Show()
            Else
                ObjectForm.objfrmParameter.Focus()
            End If
        Catch ex As Exception
            ' The caption names the handler so the failing menu item can be told apart. The
            ' holiday, leave and expense handlers use the program name instead.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmParameter_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance project window, tracked in ObjectForm.objfrmProject.
    ''' </summary>
    Private Sub tsmProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProject.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmProject) Then
                ObjectForm.objfrmProject = New frmProject
                ObjectForm.objfrmProject.MdiParent = Me
                ObjectForm.objfrmProject.Show()
            Else
                ObjectForm.objfrmProject.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmProject_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance work window, tracked in ObjectForm.objfrmWork.
    ''' </summary>
    Private Sub tsmWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmWork.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmWork) Then
                ObjectForm.objfrmWork = New frmWork
                ObjectForm.objfrmWork.MdiParent = Me
                ObjectForm.objfrmWork.Show()
            Else
                ObjectForm.objfrmWork.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmWork_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance task window, tracked in ObjectForm.objfrmTask.
    ''' </summary>
    Private Sub tsmTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTask.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmTask) Then
                ObjectForm.objfrmTask = New frmTask
                ObjectForm.objfrmTask.MdiParent = Me
                ObjectForm.objfrmTask.Show()
            Else
                ObjectForm.objfrmTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmTask_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance subtask window, tracked in ObjectForm.objfrmSubTask.
    ''' </summary>
    Private Sub tsmSubTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSubTask.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmSubTask) Then
                ObjectForm.objfrmSubTask = New frmSubTask
                ObjectForm.objfrmSubTask.MdiParent = Me
                ObjectForm.objfrmSubTask.Show()
            Else
                ObjectForm.objfrmSubTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmSubTask_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance employee window, tracked in ObjectForm.objfrmEmployee.
    ''' </summary>
    Private Sub tsmEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmEmployee) Then
                ObjectForm.objfrmEmployee = New frmEmployee
                ObjectForm.objfrmEmployee.MdiParent = Me
                ObjectForm.objfrmEmployee.Show()
            Else
                ObjectForm.objfrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmEmployee_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance holiday window. Errors are captioned with the program name, not the handler
    ''' name.
    ''' </summary>
    Private Sub tsmiHoliday_Click(sender As Object, e As EventArgs) Handles tsmiHoliday.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmHoliday) Then
                ObjectForm.objfrmHoliday = New frmHoliday
                ObjectForm.objfrmHoliday.MdiParent = Me
                ObjectForm.objfrmHoliday.Show()
            Else
                ObjectForm.objfrmHoliday.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance leave window, tracked in ObjectForm.objfrmLeave.
    ''' </summary>
    Private Sub tsmiLeave_Click(sender As Object, e As EventArgs) Handles tsmiLeave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmLeave) Then
                ObjectForm.objfrmLeave = New frmLeave
                ObjectForm.objfrmLeave.MdiParent = Me
                ObjectForm.objfrmLeave.Show()
            Else
                ObjectForm.objfrmLeave.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Single-instance leave-request window, tracked in ObjectForm.objfrmRequestLeave.
    ''' </summary>
    Private Sub tsmiRequestLeave_Click(sender As Object, e As EventArgs) Handles tsmiRequestLeave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmRequestLeave) Then
                ObjectForm.objfrmRequestLeave = New frmRequestLeave
                ObjectForm.objfrmRequestLeave.MdiParent = Me
                ObjectForm.objfrmRequestLeave.Show()
            Else
                ObjectForm.objfrmRequestLeave.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The menu item is named tsmiLeaveApprove, but the field it checks is
    ''' ObjectForm.objfrmApproveLeave. Keep the two paired if either is renamed.
    ''' </summary>
    Private Sub tsmiLeaveApprove_Click(sender As Object, e As EventArgs) Handles tsmiLeaveApprove.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmApproveLeave) Then
                ObjectForm.objfrmApproveLeave = New frmApproveLeave
                ObjectForm.objfrmApproveLeave.MdiParent = Me
                ObjectForm.objfrmApproveLeave.Show()
            Else
                ObjectForm.objfrmApproveLeave.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Single-instance expense window, tracked in ObjectForm.objfrmExpense.
    ''' </summary>
    Private Sub tsmiExpense_Click(sender As Object, e As EventArgs) Handles tsmiExpense.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmExpense) Then
                ObjectForm.objfrmExpense = New frmExpense
                ObjectForm.objfrmExpense.MdiParent = Me
                ObjectForm.objfrmExpense.Show()
            Else
                ObjectForm.objfrmExpense.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same single-instance pattern for the designation window, using ObjectForm.objfrmDesignation.
    ''' </summary>
    Private Sub tsmDesignation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmDesignation) Then
                ObjectForm.objfrmDesignation = New frmDesignation
                ObjectForm.objfrmDesignation.MdiParent = Me
                ObjectForm.objfrmDesignation.Show()
            Else
                ObjectForm.objfrmDesignation.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmDesignation_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance profile-rights window, tracked in ObjectForm.objfrmProfileRights.
    ''' </summary>
    Private Sub tsmProfileRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProfileRights.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmProfileRights) Then
                ObjectForm.objfrmProfileRights = New frmProfileRights
                ObjectForm.objfrmProfileRights.MdiParent = Me
                ObjectForm.objfrmProfileRights.Show()
            Else
                ObjectForm.objfrmProfileRights.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmProfileRights_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Time Sheet"


    ''' <summary>
    ''' Single-instance time sheet window, tracked in ObjectForm.objfrmTimeSheet.
    ''' </summary>
    Private Sub tsmMyTimeSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyTimeSheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmTimeSheet) Then
                ObjectForm.objfrmTimeSheet = New frmTimeSheet
                ObjectForm.objfrmTimeSheet.MdiParent = Me
                ObjectForm.objfrmTimeSheet.Show()
            Else
                ObjectForm.objfrmTimeSheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmMyTimeSheet_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Reports"

    ''' <summary>
    ''' Single-instance reports window, tracked in ObjectForm.objfrmReports.
    ''' </summary>
    Private Sub tsmReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmReports.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmReports) Then
                ObjectForm.objfrmReports = New frmReports
                ObjectForm.objfrmReports.MdiParent = Me
                ObjectForm.objfrmReports.Show()
            Else
                ObjectForm.objfrmReports.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmReports_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Admin"

    ''' <summary>
    ''' Runs when the frame is closing. It removes the temporary folder, checks the license, then
    ''' ends the whole program, so closing the frame also closes every child window.
    ''' </summary>
    Private Sub frmMain_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The recursive delete removes the folder together with everything inside it. If a
            ' file in it is still open, Delete throws; the Catch shows the message, and
            ' Application.Exit below is not reached in this handler.
            If Directory.Exists("C:\Temp\TimeTracker_DMS") Then
                Directory.Delete("C:\Temp\TimeTracker_DMS", True)
            End If
            ' The license check runs only when og_License reports that it is registered.
            If og_License.IsRegistered Then
                og_License.IsValid()
            End If
            Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' The backup function does its own prompting and reports its own errors. This Catch only sees
    ''' failures that escape it.
    ''' </summary>
    Private Sub tsmBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBackup.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_BackUp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmBackup_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Restore is carried out entirely by wp_Restore. An exception it lets out is shown here with
    ''' the handler's name.
    ''' </summary>
    Private Sub tsmRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRestore.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmRestore_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmZap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmZap.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Button2 makes No the default button, so pressing Enter on the warning cancels the
            ' wipe.
            If MessageBox.Show("Warning !!! This operation will delete all the data." + ControlChars.NewLine + _
                               "Are you sure you want to delete the data ?", "Zap Database", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                wp_Zap()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmZap_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Time Tracker "

    ''' <summary>
    ''' Single-instance month view window, tracked in ObjectForm.objfrmMonthview.
    ''' </summary>
    Private Sub tsmMyMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyMonthview.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmMonthview) Then
                ObjectForm.objfrmMonthview = New frmMonthView
                ObjectForm.objfrmMonthview.MdiParent = Me
                ObjectForm.objfrmMonthview.Show()
            Else
                ObjectForm.objfrmMonthview.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmMyMonthview_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

    Private Sub tsmChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmChangePassword.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A fresh dialog is built on each click. ShowDialog blocks until it closes, and
            ' Dispose is needed because a form shown modally is only hidden, not disposed, when it
            ' closes.
            Dim objfrmPassword As New frmChangePassword
            objfrmPassword.ShowDialog()
            objfrmPassword.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmChangePassword_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same cleanup as in frmMain_Closing. A locked file in the folder shows an error,
            ' and Application.Exit still runs afterwards.
            If Directory.Exists("C:\Temp\TimeTracker_DMS") Then
                Directory.Delete("C:\Temp\TimeTracker_DMS", True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Application.Exit()
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Backup"

    ''' <summary>
    ''' Backup the Database
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Function wp_BackUp() As Boolean
        ' Resolves the backup root before handing off to the overload that writes the archive.
        ' When the INI path doesn't exist, the user may choose a folder; answering No to the
        ' prompt ends without any backup.
        Try

            Dim ls_BackupPath As String
            ls_BackupPath = wf_ReadIni_BackupPath()
            If Not Directory.Exists(ls_BackupPath) Then
                Dim li_Response As Integer
                li_Response = MessageBox.Show("Backup path not set." + ControlChars.NewLine + _
                                              "To continue with backup please select a Backup Path" + _
                                              ControlChars.NewLine + ControlChars.NewLine + _
                                              "Do you wish to continue ?", "Backup path not defined", _
                                              MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                              MessageBoxDefaultButton.Button1)
                If li_Response = Windows.Forms.DialogResult.Yes Then
                    ls_BackupPath = wp_ShowBackupDialog()
                    ' An empty SelectedPath means the folder dialog was cancelled with no choice
                    ' made.
                    If ls_BackupPath <> "" Then
                        wf_WriteINI_BackupPath(ls_BackupPath)
                        ' The INI is read again instead of reusing ls_BackupPath, so the archive
                        ' goes wherever the INI now points.
                        wp_BackUp(wf_ReadIni_BackupPath())
                    Else
                        MsgBox("Please set the Backup Path.", _
                               MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                ' The INI path already exists, so the archive is written under it with no prompt.
                wp_BackUp(wf_ReadIni_BackupPath())
                Return True
            End If
            ls_BackupPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Backup database with Backupath
    ''' </summary>
    Private Sub wp_BackUp(ByVal BackupPath As String)
        ' Builds the archive name from the current date and time, puts it in a per-month subfolder
        ' of BackupPath, and zips the database's Db folder into it. Every failure, including a
        ' missing Db folder, ends in the message box and no success message.
        Try
            ' Both strings follow the current culture's formats. Their separators are replaced
            ' further down because '/' and ':' cannot appear in a file name.
            Dim ls_Date As String = Date.Now.ToShortDateString
            Dim ls_Time As String = Date.Now.ToLongTimeString
            Dim ls_DBFolder As String

            ' The zip source is the INI database path with \Db appended.
            ls_DBFolder = wf_ReadINI_DBPath() + "\Db"

            Dim ObjZip As New KellermanSoftware.SharpZipWrapper.ZipHelper


            ' The MMMM/yy format gives the full month name, the culture's date separator and a
            ' two-digit year; where that separator is '/', the Replace turns it into '-', giving a
            ' folder named like MonthName-yy. All backups taken in the same month land in one
            ' folder.
            BackupPath += "\" + Format(Date.Today, "MMMM/yy").Replace("/", "-")
            ' The month folder is created on the first backup of that month.
            If Not wp_CheckDirectory(BackupPath) Then
                wp_CreateDirectory(BackupPath)
            End If
            ' With a culture whose short date is d/M/yyyy and whose long time is H:mm:ss, the
            ' parts become d_M_yyyy and H_mm_ss. The file is then named
            ' TimeTrackerBup_d_M_yyyy_H_mm_ss.bup, unique to the second.
            ls_Date = ls_Date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            Dim new_File_Name As String = BackupPath + "\" + "TimeTrackerBup_" + ls_Date + "_" + ls_Time + ".bup"

            wp_CheckValidFileName(new_File_Name, new_File_Name)

            ' Adds every file matching *.* under the Db folder to the new archive. The archive is
            ' written by the zip helper and saved under the .bup name built above.
            ObjZip.AddFilesToZip(new_File_Name, ls_DBFolder, "*.*", True, "")
            MsgBox("Backup done Successfully ! " + ControlChars.NewLine + "File Name: " + new_File_Name, _
               MsgBoxStyle.Information, "Backup Successful")
            ls_Date = Nothing
            ls_Time = Nothing
            new_File_Name = Nothing
            BackupPath = Nothing
            ObjZip = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Returns SelectedPath whichever button closed the dialog. A cancelled dialog with no earlier
    ''' selection gives an empty string, which the caller treats as no folder chosen. Using disposes
    ''' the dialog on return.
    ''' </summary>
    Private Function wp_ShowBackupDialog() As String
        Using folderDlg As New FolderBrowserDialog
            folderDlg.ShowDialog()

            Return folderDlg.SelectedPath
        End Using
    End Function

    ''' <summary>
    ''' Returns True only when FilePath names an existing directory. Directory.Exists returns False
    ''' rather than throwing for an empty, null or malformed path, so any of those also leads the
    ''' caller to create the folder.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If Not Directory.Exists(FilePath) Then
                Return False

            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
        Dim strNewFileName As String = ""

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
        Return strNewFileName
    End Function

    ''' <summary>
    ''' Reads the highest davID in DataVersion into a local table. It returns True only when that
    ''' value equals the fixed number in the comparison, and False for any other value.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        Dim LS_sql As String
        Dim LDT_Data As New DataTable
        Try
            LS_sql = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            clsDataStore.Access.FillStatement_Temp(LS_sql, LDT_Data)
            If LDT_Data.Rows.Count > 0 Then
                If 102 = LDT_Data.Rows(0).Item("MAXDavID") Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wf_IsValidDataVersion()")
        Finally
            LDT_Data = Nothing
            LS_sql = Nothing
        End Try
    End Function

#End Region

#Region "Zap"

    ''' <summary>
    ''' Wipes the data by running 15 DELETE statements in array order through
    ''' clsDataStore.Access.DeleteStatement. Employee row 1, Profile row 1 and ProfileRights rows up
    ''' to PrID 574 survive through their WHERE clauses; the other listed tables are emptied
    ''' completely.
    ''' </summary>
    Private Sub wp_Zap()
        Try

            Dim ls_SQL As String() = {"DELETE * FROM AdhocEmployee ", _
                                      "DELETE * FROM AdhocProject ", _
                                      "DELETE * FROM Designation", _
                                      "DELETE * FROM EmployeeProject", _
                                      "DELETE * FROM EmployeeTask ", _
                                      "DELETE * FROM Employee WHERE empID>1", _
                                      "DELETE * FROM Profile WHERE ProfID > 1", _
                                      "DELETE * FROM ProfileRights WHERE PrID > 574", _
                                      "DELETE * FROM Project ", _
                                      "DELETE * FROM ProjectWork", _
                                      "DELETE * FROM Task", _
                                      "DELETE * FROM SubTask", _
                                      "DELETE * FROM Team ", _
                                      "DELETE * FROM TimeSheet", _
                                      "DELETE * FROM usrChild "}
            Dim li_Count As Integer

            ' If a DeleteStatement call throws, the loop stops there. Tables earlier in the array
            ' are already emptied, later ones keep their rows, and the Catch shows the error
            ' instead of the success message.
            For li_Count = 0 To ls_SQL.Length() - 1
                clsDataStore.Access.DeleteStatement(ls_SQL(li_Count))
            Next li_Count

            MsgBox("Database Zapped Successfully.", MsgBoxStyle.Information, _
                   "Database Maintainence Complete")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Zap()")
        End Try
    End Sub


    ''' <summary>
    ''' Unlike the other window handlers, this one leaves the cursor alone. When the window already
    ''' exists, it also maximizes the window after focusing it.
    ''' </summary>
    Private Sub tsmRegisterTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRegisterTo.Click
        Try

            If IsNothing(ObjectForm.objfrmregisterTo) Then
                ObjectForm.objfrmregisterTo = New frmRegistertTo
                ObjectForm.objfrmregisterTo.MdiParent = Me
                ObjectForm.objfrmregisterTo.Show()
            Else
                ObjectForm.objfrmregisterTo.Focus()
                ObjectForm.objfrmregisterTo.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmRegisterTo_Click()")
        End Try

    End Sub

    ''' <summary>
    ''' When ObjectForm.objfrmMain is Nothing, it runs gp_EditionINISettings and then shows the
    ''' shared go_ObjFrmAdmin instance modally. Otherwise it only focuses that same instance; no new
    ''' form is built here.
    ''' </summary>
    Private Sub tsmINISettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmINISettings.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmMain) Then
                gp_EditionINISettings()
                go_ObjFrmAdmin.ShowDialog()
            Else
                go_ObjFrmAdmin.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmINISettings_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

    ''' <summary>
    ''' Acts only for the Online_beta edition, which opens a fixed web address through the shell as
    ''' the frame closes. Every other edition falls through the Select with no action.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition

                Case EdionType.Online_beta

                    wp_ProcessInfo("http://www.galbetia.com/?Source_TimeTracker_Beta_exe_Close")

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the caption from the edition, the version globals and the signed-in employee's name. It
    ''' then adjusts the menus for the Online_Trail edition and for employee ID -1.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try


            ' Editions not listed in this Select keep the caption set in the designer.
            Select Case lg_Edition

                Case EdionType.Beta
                    Me.Text = "TimeTracker - " + gs_MajorVer + " R " + gs_MinorVer + "." + gs_BuildVer + " Beta Edition  [" + _
                        ObjectForm.gs_EmpName + "]"

                Case EdionType.Standard_without_versioning

                    Me.Text = "TimeTracker - " + gs_MajorVer + " R " + _
                        gs_MinorVer + "." + gs_BuildVer + " Standard Edition  [" + _
                        ObjectForm.gs_EmpName + "]"


                Case EdionType.Online_Trail
                    Me.Text = "TimeTracker - " + gs_MajorVer + " R " + _
                           gs_MinorVer + "." + gs_BuildVer + " Online Standard Edition  [" + _
                           ObjectForm.gs_EmpName + "]"
                    ' The Online_Trail edition also hides the tsmData menu.
                    Me.tsmData.Visible = False
            End Select

            ' Employee ID -1 overrides whatever caption the edition set, with a fixed Online
            ' Standard text and <sysadmin> in place of a name. It also reveals the Zap item and
            ' applies gp_CheckViewRights for that ID.
            If ObjectForm.gl_EmpID = -1 Then

                Me.Text = "TimeTracker - " + gs_MajorVer + " R " + _
                          gs_MinorVer + "." + gs_BuildVer + " Online Standard Edition  [<sysadmin>] "
                Me.tsmZap.Visible = True
                gp_CheckViewRights(ObjectForm.gl_EmpID)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmMain_Load()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance project time sheet window, tracked in ObjectForm.objfrmProTimesheet.
    ''' </summary>
    Private Sub tsmProTimeSheet_Click(sender As Object, e As EventArgs) Handles tsmProTimeSheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmProTimesheet) Then
                ObjectForm.objfrmProTimesheet = New frmProjectTimesheet
                ObjectForm.objfrmProTimesheet.MdiParent = Me
                ObjectForm.objfrmProTimesheet.Show()
            Else
                ObjectForm.objfrmProTimesheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsm_ProTimesheet_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance project month view window, tracked in ObjectForm.objfrmProMonthView.
    ''' </summary>
    Private Sub tsmProMonthView_Click(sender As Object, e As EventArgs) Handles tsmProMonthView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmProMonthView) Then
                ObjectForm.objfrmProMonthView = New frmProjectMonthview
                ObjectForm.objfrmProMonthView.MdiParent = Me
                ObjectForm.objfrmProMonthView.Show()
            Else
                ObjectForm.objfrmProMonthView.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsm_ProMothView_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance adhoc time sheet window, tracked in ObjectForm.objfrmAdhocTimeSheet.
    ''' </summary>
    Private Sub tsmAdhocTimeSheet_Click(sender As Object, e As EventArgs) Handles tsmAdhocTimeSheet.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmAdhocTimeSheet) Then
                ObjectForm.objfrmAdhocTimeSheet = New frmAdhocTimesheet
                ObjectForm.objfrmAdhocTimeSheet.MdiParent = Me
                ObjectForm.objfrmAdhocTimeSheet.Show()
            Else
                ObjectForm.objfrmAdhocTimeSheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsm_AdhocTimeSheet_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance adhoc month view window, tracked in ObjectForm.objfrmAdhocMonthView.
    ''' </summary>
    Private Sub tsmAdhocMonthView_Click(sender As Object, e As EventArgs) Handles tsmAdhocMonthView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmAdhocMonthView) Then
                ObjectForm.objfrmAdhocMonthView = New frmAdhocMonthView
                ObjectForm.objfrmAdhocMonthView.MdiParent = Me
                ObjectForm.objfrmAdhocMonthView.Show()
            Else
                ObjectForm.objfrmAdhocMonthView.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsm_AdhocMonthview_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Single-instance personal reports window, tracked in ObjectForm.objfrmMyReports.
    ''' </summary>
    Private Sub tsmMyReports_Click(sender As Object, e As EventArgs) Handles tsmMyReports.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmMyReports) Then
                ObjectForm.objfrmMyReports = New frmMyReports
                ObjectForm.objfrmMyReports.MdiParent = Me
                ObjectForm.objfrmMyReports.Show()
            Else
                ObjectForm.objfrmMyReports.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmMyReports_Click(")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens a fixed web address through wp_ProcessInfo. Any failure to launch is already reported
    ''' inside that method.
    ''' </summary>
    Private Sub tsmWwwspinsocom_Click(sender As Object, e As EventArgs) Handles tsmWwwspinsocom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ProcessInfo("http://www.galbetia.com/?Source_TimeTracker_Beta_exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmWwwspinsocom_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens a second fixed web address through wp_ProcessInfo, the same way as the handler above.
    ''' </summary>
    Private Sub tsmWwwspinsocomTT_Click(sender As Object, e As EventArgs) Handles tsmWwwspinsocomTT.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ProcessInfo("http://www.galbetia.com/TimeTracker?Source_TimeTracker_Beta_exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tsmWwwspinsocomTT_Click()")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Starts ProcessName through the shell, so a web address opens in the system's default handler
    ''' without needing an executable path. Disposing the Process object afterwards only releases
    ''' this program's handle; the launched application keeps running. A failed start, such as
    ''' having no registered handler, ends in the message box.
    ''' </summary>
    Private Sub wp_ProcessInfo(ProcessName As String)
        Try
            Dim objProcess As New Process()
            Dim objPSI As New ProcessStartInfo()
            objPSI.FileName = ProcessName
            objPSI.UseShellExecute = True
            objPSI.WindowStyle = ProcessWindowStyle.Maximized

            objProcess.StartInfo = objPSI
            objProcess.Start()

            objProcess.Dispose()
            objPSI = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_ProcessInfo()")
        End Try
    End Sub

End Class
