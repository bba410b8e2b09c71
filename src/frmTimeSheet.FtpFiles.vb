Option Explicit On
Imports System.Net
Imports System.IO
Imports System.Windows.Forms

Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'FUNCTION TO INSERT A RECORD IN THE FORGORTTIMESHEET REQ TABLE IF USER TRYS TO MAKE A NEW ENTRY
    'FOR TODAYS DATE 
    Private Sub wp_UpdateForgotTms()
        Dim ls_Sql, ls_Date As String
        Try
            ' The active calendar day is turned into a string here so that it can be compared with
            ' the date held in ws_ForogotTmsDate; when they differ, nothing is written.
            ls_Date = umvmMonth.CalendarInfo.ActiveDay.Date
            If ls_Date = ws_ForogotTmsDate Then
                ' Only the employee's forgotten-timesheet request for the active day gets the new
                ' modified date.
                ls_Sql = "UPDATE ForgotTimesheetRequest " & _
                              " SET ftrModifiedDate = '" & Format(ObjectForm.gdt_SQLDate, "yyyy-MM-dd") & "'" & _
                              " WHERE empID = " & ObjectForm.gl_EmpID & _
                              " AND ftrTimesheetDate = ?"
                ' The active day is sent as a yyyy-MM-dd value for the single ? placeholder, and
                ' the new modified date is the SQL date from ObjectForm, not the local clock.
                clsDataStore.Access.UpdateStatement(ls_Sql, New Object() {Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")})
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'FUNCTION TO FILL THE GRID THAT CONTAINS LIST OF FILENAMES FOR THE TIMESHEETs 
    Private Sub wp_FillFTP()
        Dim ls_Sql As String
        Try
            ' Only attachment rows of the timesheet in wl_TmID are read, so wl_TmID must already
            ' hold the saved timesheet's ID; with 0, the grid ends up empty unless some row has
            ' tmID 0.
            ls_Sql = "SELECT ftmID,tmID,ftmFileName,ftmNotes " & " FROM FtpTimesheet WHERE tmID = " & wl_TmID

            ' Binding the result replaces the grid's previous contents. The ftmID and ftmFileName
            ' columns are the ones that the delete and view methods read from the current row.
            grdFTP.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub
    'FUNCTION TO SEND A FILE TO THE TIMESHEET'S FOLDER ON THE FTP SERVER (MADE WHEN MISSING); FALSE WHEN THE SETTINGS ARE NOT DEFINED
    Private Function wf_Upload_File_On_FTP(ByVal FileName As String) As Boolean
        Dim ls_Path As String = FTPURL & "/TimeTracker_DMS/Timesheet/" & wl_TmID
        Dim ftpReq As FtpWebRequest
        ' The check comes before any request is built, so a missing setting never reaches the
        ' server and the caller gets False, not an exception.
        If FTPUserID = "Not Defined" Or FTPPassword = "Not Defined" Or FTPURL = "Not Defined" Then
            MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Upload Path", MsgBoxStyle.Information, "TimeTracker")
            Return False
        End If
        ' The trailing slash makes the listing target the folder. Any failure of that listing, not
        ' only a missing folder, leads to a MakeDirectory request.
        If Not wf_CheckDirectoryOnFTP(ls_Path & "/") Then
            ftpReq = CType(WebRequest.Create(ls_Path), FtpWebRequest)
            ftpReq.Method = WebRequestMethods.Ftp.MakeDirectory
            ftpReq.Credentials = New Net.NetworkCredential(FTPUserID, FTPPassword)
            ' GetResponse is what sends the command; closing the response releases the connection
            ' before the upload request is made.
            ftpReq.GetResponse().Close()
        End If
        ' Only the file name part of the local path is kept, so "C:\Docs\a.pdf" is stored as
        ' ".../42/a.pdf" and local folders never appear on the server.
        ftpReq = CType(WebRequest.Create(ls_Path & "/" & Path.GetFileName(FileName)), FtpWebRequest)
        ftpReq.Method = WebRequestMethods.Ftp.UploadFile
        ftpReq.Credentials = New Net.NetworkCredential(FTPUserID, FTPPassword)
        ' Clearing the proxy sends the upload straight to the server instead of through the
        ' system's default proxy.
        ftpReq.Proxy = Nothing
        ' Both streams are closed at the end of the Using block, and the request stream must be
        ' closed before the final GetResponse so that the transfer is complete.
        Using ftpStream As Stream = ftpReq.GetRequestStream(), fs As FileStream = File.OpenRead(FileName)
            fs.CopyTo(ftpStream)
        End Using
        ' This method has no Try, so a failure in the folder check, folder creation or transfer
        ' reaches the caller as an exception instead of a False result.
        ftpReq.GetResponse().Close()
        Return True
    End Function
    'FUNCTION TO DELETE A FILE FROM FTP SEVER 
    Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)
        ' The local variable named Path hides System.IO.Path inside this method, so Path here is
        ' always the remote folder string.
        Dim ls_Password, ls_FTPPath, ls_FtpUser, Path As String
        Dim ftpReq As FtpWebRequest
        Dim ftpResp As FtpWebResponse = Nothing
        Dim lb_Found As Boolean
        Path = String.Empty
        Try
            ls_FTPPath = FTPURL
            ls_FtpUser = FTPUserID
            ls_Password = FTPPassword
            Path = ls_FTPPath & "/TimeTracker_DMS/Timesheet/" & wl_TmID
            ' The listing is run on the file's own path. When it fails, nothing is deleted and no
            ' error is raised, so a file already gone from the server is skipped silently.
            lb_Found = wf_CheckDirectoryOnFTP(Path & "/" & FileName) ' To check whether directory exists or not
            If lb_Found Then
                ftpReq = CType(WebRequest.Create(Path & "/" & FileName), FtpWebRequest) 'here we have given a path from where to delete a file 
                ftpReq.Method = WebRequestMethods.Ftp.DeleteFile
                ftpReq.Credentials = New Net.NetworkCredential(ls_FtpUser, ls_Password)
                ' Sending the delete is done by GetResponse. The response is kept so that the
                ' Finally block can close it even when a later step fails.
                ftpResp = CType(ftpReq.GetResponse(), FtpWebResponse)
                ftpReq = Nothing
            End If
        Catch ex As Exception
            ' Errors go back to the caller; wp_DeleteFTPFile catches them and shows the message.
            Throw ex
        Finally
            'No need to write the code for FileStream. Because here we have delete the file. Not download the file.
            If (Not ftpResp Is Nothing) Then
                ftpResp.Close()
            End If
        End Try
    End Sub
    'FUNCTION TO CHECK DIRECTORY ON FTP SERVER
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        ' The result starts as True and becomes False on any exception from the request, whether
        ' the path is missing, the login is refused or the server cannot be reached.
        Dim lb_Found As Boolean = True
        Dim ls_Password, ls_FtpUser As String
        Dim ftpResp As FtpWebResponse = Nothing
        Try
            Dim ftpRequest As FtpWebRequest
            ls_FtpUser = FTPUserID
            ls_Password = FTPPassword
            ftpRequest = CType(WebRequest.Create(DirPath), FtpWebRequest)
            ftpRequest.Credentials = New Net.NetworkCredential(ls_FtpUser, ls_Password)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            ' A successful response is enough to count the path as present; the listing itself is
            ' never read.
            ftpResp = CType(ftpRequest.GetResponse, FtpWebResponse)
        Catch ex As Exception
            lb_Found = False
        Finally
            If ftpResp IsNot Nothing Then
                ftpResp.Close()
            End If
        End Try
        Return lb_Found
    End Function
    'DELETE FILE FROM THE FTP SERVER
    Private Sub wp_DeleteFTPFile()
        Dim ll_FtpmID As Long
        Try
            ' With an empty grid there is no current row to read, so the method stops before
            ' touching the database or the server.
            If grdFTP.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            ' The ID comes from the row that has the focus, not from any multi-row selection.
            ll_FtpmID = grdFTP.Item("ftmID", grdFTP.CurrentRow.Index).Value
            Dim ls_Sql As String = "DELETE FROM FtpTimesheet WHERE ftmID = " & ll_FtpmID
            ' The database row is removed first. If the FTP delete then fails, the message is
            ' shown but the record is already gone while the file may remain on the server.
            clsDataStore.Access.DeleteStatement(ls_Sql)
            ' The file name is read from the same current row after the database delete; the grid
            ' is not refilled here, so the row still holds its values.
            wp_DeleteFileFrom_FTP(grdFTP.Item("ftmFileName", grdFTP.CurrentRow.Index).Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'OPEN A FILE FROM FTP SERVER
    Private Sub wp_ViewFTP()
        Dim ls_FilePath As String
        Try
            ' An unsaved timesheet (wl_TmID 0) or a row with ftmID 0 has no copy on the server
            ' yet, so the file is opened from the local path held in the row. Both sides of Or are
            ' evaluated, and a missing current row raises an error caught below.
            If wl_TmID = 0 Or grdFTP.CurrentRow.Cells("ftmID").Value = 0 Then
                ls_FilePath = grdFTP.CurrentRow.Cells("ftmFilePath").Value
                'To check whether file exists or not
                If System.IO.File.Exists(ls_FilePath) = True Then
                    'To open the file
                    System.Diagnostics.Process.Start(ls_FilePath)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                End If
            Else
                ' Saved attachments are opened through the cache, and a download is made only when
                ' no cached copy exists.
                wp_DwnldFileFrmFTP(grdFTP.CurrentRow.Cells("ftmFileName").Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'FUNCTION TO DOWNLOAD SENT FILE FROM DMS SERVER
    Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)
        Dim dwnldStrm As Stream = Nothing
        Dim outputStream As IO.FileStream = Nothing
        Dim ls_Password, ls_FtpUrl, ls_FtpUser As String
        Dim sr As StreamReader = Nothing
        Try
            ls_FtpUrl = FTPURL
            ls_FtpUser = FTPUserID
            ls_Password = FTPPassword
            ' Each setting is checked for the "Not Defined" text; if any of them holds it, only
            ' the message in the Else branch is shown.
            If ls_FtpUser <> "Not Defined" And ls_Password <> "Not Defined" And ls_FtpUrl <> "Not Defined" Then
                If System.IO.Directory.Exists(gs_TempDMSFolder) = False Then
                    ' CreateDirectory makes every missing level of the cache folder, and
                    ' wf_LocalDmsPath then adds the Timesheet\<ID> subfolders.
                    System.IO.Directory.CreateDirectory(gs_TempDMSFolder)
                End If
                ' Example: file "a.pdf" with wl_TmID 42 maps to <cache folder>\Timesheet\42\a.pdf.
                ' A cached copy found there is opened as is, so a newer file on the server is not
                ' fetched again.
                Dim ls_LocalFile As String = wf_LocalDmsPath("Timesheet\" & wl_TmID & "\" & ls_ViewFileName)
                'To check whether file exists or not
                If System.IO.File.Exists(ls_LocalFile) Then
                    'To open the file
                    System.Diagnostics.Process.Start(ls_LocalFile)
                Else

                    ' No Method is set, so FtpWebRequest uses its default, DownloadFile.
                    Dim ftpRequest As FtpWebRequest = CType(WebRequest.Create(ls_FtpUrl & "/TimeTracker_DMS/" & "Timesheet/" & wl_TmID & "/" & ls_ViewFileName), FtpWebRequest)
                    ftpRequest.Credentials = New Net.NetworkCredential(ls_FtpUser, ls_Password)
                    'here we download a file 
                    Dim ftpResponse As FtpWebResponse = CType(ftpRequest.GetResponse(), FtpWebResponse)
                    dwnldStrm = ftpResponse.GetResponseStream()
                    outputStream = File.Create(ls_LocalFile) 'To store the file in specified path.. Here we have just specified only file name
                    ' In Visual Basic the bound 1024 is the last index, so the buffer holds 1025
                    ' bytes and each Read asks for up to that many.
                    Dim buffer As Byte() = New Byte(1024) {}
                    Dim bytesRead As Integer
                    Do While True
                        ' Read returns 0 only at the end of the stream, which ends the loop;
                        ' smaller counts are written as they come.
                        bytesRead = dwnldStrm.Read(buffer, 0, buffer.Length)
                        If bytesRead = 0 Then Exit Do
                        outputStream.Write(buffer, 0, bytesRead)
                    Loop
                    outputStream.Flush()
                    outputStream.Close()
                    ' Clearing the variable marks the download as finished, so the Finally block
                    ' leaves the complete file in place instead of deleting it.
                    outputStream = Nothing
                    'To open the file
                    System.Diagnostics.Process.Start(ls_LocalFile)
                End If
            Else
                MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, "TimeTracker")
            End If
        Catch ex As UriFormatException
            ' Each of these Catch blocks rethrows, so these errors and any other, such as a
            ' Process.Start failure, reach the caller; wp_ViewFTP shows them as a message.
            Throw ex
        Catch ex As WebException
            Throw ex
        Catch ex As IO.IOException
            Throw ex
        Finally
            ' These closes also run after an exception, so the network stream and the local file
            ' handle are released either way. A local file still open here was not fully written,
            ' so it is deleted and a later view fetches the file again.
            If (Not sr Is Nothing) Then
                sr.Close()
            Else
                If Not dwnldStrm Is Nothing Then
                    dwnldStrm.Close()
                End If
            End If
            If (Not outputStream Is Nothing) Then
                outputStream.Close()
                File.Delete(outputStream.Name)
            End If
        End Try
    End Sub
    'FUNCTION TO DOWNLOAD SENT FILE FROM DMS SERVER
    Private Sub wp_DwnldFileFrmTskFTP(ByVal ls_ViewFileName As String)
        Dim dwnldStrm As Stream = Nothing
        Dim outputStream As IO.FileStream = Nothing
        Dim ls_Password, ls_FtpUrl, ls_FtpUser As String
        Dim sr As StreamReader = Nothing
        Try
            ls_FtpUrl = FTPURL
            ls_FtpUser = FTPUserID
            ls_Password = FTPPassword
            If ls_FtpUser <> "Not Defined" And ls_Password <> "Not Defined" And ls_FtpUrl <> "Not Defined" Then
                If System.IO.Directory.Exists(gs_TempDMSFolder) = False Then
                    System.IO.Directory.CreateDirectory(gs_TempDMSFolder)
                End If
                Dim ls_LocalFile As String = wf_LocalDmsPath("Task\" & wl_TmdID & "\" & ls_ViewFileName)
                'To check whether file exists or not
                If System.IO.File.Exists(ls_LocalFile) Then
                    'To open the file
                    System.Diagnostics.Process.Start(ls_LocalFile)
                Else

                    ' The remote file is read from the Task/<wl_TmdID> folder; the default
                    ' DownloadFile method applies here as well.
                    Dim ftpRequest As FtpWebRequest = CType(WebRequest.Create(ls_FtpUrl & "/TimeTracker_DMS/" & "Task/" & wl_TmdID & "/" & ls_ViewFileName), FtpWebRequest)
                    ftpRequest.Credentials = New Net.NetworkCredential(ls_FtpUser, ls_Password)
                    'here we download a file 
                    Dim ftpResponse As FtpWebResponse = CType(ftpRequest.GetResponse(), FtpWebResponse)
                    dwnldStrm = ftpResponse.GetResponseStream()
                    outputStream = File.Create(ls_LocalFile) 'To store the file in specified path.. Here we have just specified only file name
                    ' The copy loop again uses a 1025-byte buffer and stops when Read returns 0.
                    Dim buffer As Byte() = New Byte(1024) {}
                    Dim bytesRead As Integer
                    Do While True
                        bytesRead = dwnldStrm.Read(buffer, 0, buffer.Length)
                        If bytesRead = 0 Then Exit Do
                        outputStream.Write(buffer, 0, bytesRead)
                    Loop
                    outputStream.Flush()
                    outputStream.Close()
                    ' Clearing the variable here keeps the Finally block from deleting the
                    ' completed file.
                    outputStream = Nothing
                    'To open the file
                    System.Diagnostics.Process.Start(ls_LocalFile)
                End If
            Else
                MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, "TimeTracker")
            End If
        Catch ex As UriFormatException
            Throw ex
        Catch ex As WebException
            Throw ex
        Catch ex As IO.IOException
            Throw ex
        Finally
            If (Not sr Is Nothing) Then
                sr.Close()
            Else
                If Not dwnldStrm Is Nothing Then
                    dwnldStrm.Close()
                End If
            End If
            If (Not outputStream Is Nothing) Then
                outputStream.Close()
                File.Delete(outputStream.Name)
            End If
        End Try
    End Sub
    'FUNCTION TO BUILD THE LOCAL PATH OF A DOWNLOADED FILE INSIDE THE DMS FOLDER (THE FOLDER IS MADE WHEN MISSING)
    Private Function wf_LocalDmsPath(ByVal ls_FileName As String) As String
        ' The code's backslashes are read as separators where they are not (Mono), as Windows does.
        Dim ls_Full As String = Path.GetFullPath((gs_TempDMSFolder & "\" & ls_FileName).Replace("\"c, Path.DirectorySeparatorChar))
        ' A name such as "..\a.txt" lands in C:\Temp and is refused, as is an empty name (the folder itself).
        If ls_FileName = "" OrElse Not wf_IsInFolder(gs_TempDMSFolder, ls_Full) Then
            ' Because this throws an IOException inside a download's Try, the download's
            ' IOException handler passes it on to the caller, and nothing is fetched.
            Throw New IO.IOException("Invalid file name: " & ls_FileName)
        End If
        ' Creates the subfolders the file needs. Example: folder "D:\Cache" with "Task\7\b.doc"
        ' gives "D:\Cache\Task\7\b.doc" and makes "D:\Cache\Task\7".
        Directory.CreateDirectory(Path.GetDirectoryName(ls_Full))
        Return ls_Full
    End Function
    'FUNCTION TO DELETE A LEAVE IF THE TIMESHEET IS FOR A LEAVE 
    Private Sub wp_DeleteLeave()
        Dim ls_Sql As String
        Try
            ' Only the leave link, its type and the leave notes of timesheet wl_TmID are cleared;
            ' the timesheet row itself and its details stay.
            ls_Sql = "UPDATE Timesheet" & " SET  lvID = NULL," & "lvType_SyscID = NULL," & " tmlvNotes = '' " & " WHERE tmID = " & wl_TmID
            clsDataStore.Access.UpdateStatement(ls_Sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'FUNCTION TO LOAD RECENT TASK 
    Private Sub wp_FillRecentTask()
        Dim ls_Sql As String
        Dim ls_ProjectName, ls_WorkName, ls_TaskName, ls_SubTaskName As String
        Dim li_cnt As Integer
        Try
            ' The table is cleared first so that rows from an earlier load are not added to again.
            odt_RecentTask.Clear()

            ' Every item is hidden before the load, so when fewer rows come back than last time,
            ' the old entries do not stay visible.
            Me.tsmiTask1.Visible = False
            Me.tsmiTask2.Visible = False
            Me.tsmiTask3.Visible = False
            Me.tsmiTask4.Visible = False
            Me.tsmiTask5.Visible = False
            Me.tsmiTask6.Visible = False
            Me.tsmiTask7.Visible = False
            Me.tsmiTask8.Visible = False
            Me.tsmiTask9.Visible = False
            Me.tsmiTask10.Visible = False

            'get list of recently picked tasks
            ls_Sql = "SELECT TOP 10 Task.tsName AS TaskName," & _
                            "TimesheetDetail.tsID AS TaskID," & _
                            "Project.PMName AS ProjectName," & _
                            "TimesheetDetail.PMID AS ProjectID, " & _
                            "Work.WMName AS WorkName, " & _
                            "TimesheetDetail.wmID AS WorkID, " & _
                            "Subtask.stsName AS SubtaskName, " & _
                            "TimesheetDetail.stsID AS SubtaskID, " & _
                            "Task.tsIncludeInWrkHrs " & _
                     " FROM ((((" & _
                            " SELECT DISTINCT(Task.tsName)," & _
                            "TimeSheetDetail.tsID, " & _
                            " Project.PMName,TimeSheetDetail.PMID, Work.WMName, " & _
                            " TimeSheetDetail.WMID,SubTask.stsName,TimeSheetDetail.stsID, Task.tsIncludeInWrkHrs " & _
                            " FROM (((((Timesheet LEFT JOIN TimeSheetDetail ON Timesheet.tmID = " & _
                            " TimeSheetDetail.tmID) LEFT JOIN Task ON TimeSheetDetail.tsID =  " & _
                            " Task.tsID) LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                            " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) LEFT JOIN " & _
                            " [Work] ON TimeSheetDetail.WMID = Work.WMID) LEFT JOIN SubTask ON " & _
                            " TimeSheetDetail.stsID = SubTask.stsID " & _
                            " GROUP BY TimesheetDetail.tmdID,Task.tsName, Project.PMName, " & _
                            " Work.WMName, SubTask.stsName, TimeSheetDetail.PMID, " & _
                            " TimeSheetDetail.WMID, TimeSheetDetail.tsID,TimeSheetDetail.stsID,Employee.empID, " & _
                            " Task.tsIncludeInWrkHrs " & _
                            " HAVING Task.tsName <> '' AND " & _
                            " Employee.empID = " & ObjectForm.gl_EmpID & _
                            " ) TimesheetDetail LEFT JOIN" & _
                            " Task ON TimeSheetDetail.tsID = Task.tsID) LEFT JOIN Project ON " & _
                            "TimeSheetDetail.PMID = Project.PMID) LEFT JOIN  [Work] ON " & _
                            "TimeSheetDetail.WMID = Work.WMID) LEFT JOIN SubTask ON" & _
                            "  TimeSheetDetail.stsID = SubTask.stsID"

            ' The inner query keeps distinct project, work, task and subtask combinations with a
            ' non-empty task name from this employee's timesheets, and the outer joins attach the
            ' names again. At most ten rows come back, one for each menu item.
            clsDataStore.Access.FillStatement(ls_Sql, odt_RecentTask)
            For li_cnt = 0 To odt_RecentTask.Rows.Count - 1
                ' IIf evaluates both branches, which is harmless here because reading the item
                ' does not fail on DBNull; a DBNull name becomes "".
                ls_ProjectName = IIf(IsDBNull(odt_RecentTask.Rows(li_cnt).Item("ProjectName")), "", odt_RecentTask.Rows(li_cnt).Item("ProjectName"))
                ls_WorkName = IIf(IsDBNull(odt_RecentTask.Rows(li_cnt).Item("WorkName")), "", odt_RecentTask.Rows(li_cnt).Item("WorkName"))
                ls_TaskName = IIf(IsDBNull(odt_RecentTask.Rows(li_cnt).Item("TaskName")), "", odt_RecentTask.Rows(li_cnt).Item("TaskName"))
                ls_SubTaskName = IIf(IsDBNull(odt_RecentTask.Rows(li_cnt).Item("SubtaskName")), "", odt_RecentTask.Rows(li_cnt).Item("SubtaskName"))
                'ADDING ... IF STRING IS 20 CHARACTERS OR LONGER
                ls_ProjectName = Mid(ls_ProjectName, 1, 20)
                ls_WorkName = Mid(ls_WorkName, 1, 20)
                ls_TaskName = Mid(ls_TaskName, 1, 20)
                ls_SubTaskName = Mid(ls_SubTaskName, 1, 20)

                If ls_ProjectName.Length = 20 Then
                    ls_ProjectName = ls_ProjectName & "..."
                End If
                If ls_WorkName.Length = 20 Then
                    ls_WorkName = ls_WorkName & "..."
                End If
                If ls_TaskName.Length = 20 Then
                    ls_TaskName = ls_TaskName & "..."
                End If
                If ls_SubTaskName.Length = 20 Then
                    ls_SubTaskName = ls_SubTaskName & "..."
                End If

                ' The row index picks the menu item, so row 0 goes to tsmiTask1 and row 9 to
                ' tsmiTask10. The parent menu is shown only when at least one row exists.
                Select Case li_cnt
                    Case 0
                        Me.tsmiRecentTask.Visible = True
                        ' Parts are joined with dashes even when empty, so a row without work or
                        ' subtask shows as "Project--Task-".
                        Me.tsmiTask1.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask1.Visible = True
                    Case 1
                        Me.tsmiTask2.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask2.Visible = True
                    Case 2
                        Me.tsmiTask3.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask3.Visible = True
                    Case 3
                        Me.tsmiTask4.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask4.Visible = True
                    Case 4
                        Me.tsmiTask5.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask5.Visible = True
                    Case 5
                        Me.tsmiTask6.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask6.Visible = True
                    Case 6
                        Me.tsmiTask7.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask7.Visible = True
                    Case 7
                        Me.tsmiTask8.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask8.Visible = True
                    Case 8
                        Me.tsmiTask9.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask9.Visible = True
                    Case 9
                        Me.tsmiTask10.Text = ls_ProjectName & "-" & ls_WorkName & "-" & ls_TaskName & "-" & ls_SubTaskName
                        Me.tsmiTask10.Visible = True
                End Select
            Next
        Catch ex As Exception
            ' An error stops the loop, so items filled before the failure stay visible and the
            ' rest stay hidden.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
