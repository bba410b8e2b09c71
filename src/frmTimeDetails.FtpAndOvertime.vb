' Keeps an in-memory table of time entries filled from the form's pickers and combo boxes, moves
' task documents between local disk and an FTP server, and reads and writes the timesheet's
' overtime reason in OTReasonTimesheet. Documents live in a folder per entry,
' TimeTracker_DMS/Task/<wl_TmdID>, both on the server and in the local DMS path; the download
' cache uses C:\Temp\TimeTracker_DMS\<wl_TmdID>. Overtime rows are keyed by wl_TmID, and wl_OTID,
' which wp_GetOTID fills, decides whether wp_EditOTReason inserts or updates. The FTP settings are
' read again on every call. Helpers that only feed the screen show errors in a message box, while
' database writes and FTP transfers pass their errors on to the caller.
#Region " Imports "
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
#End Region

Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form

#Region " Global variables "
#End Region

#Region " Controls "
#End Region

#Region " Private functions "
    ''' <summary>
    ''' Removes the local DMS copy of one attached file from the current entry's folder. A file that
    ''' is not there is skipped without a message, and any error from the delete is shown instead of
    ''' being thrown.
    ''' </summary>
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Dim ls_DMSPath As String

        Try
            ls_DMSPath = DMSPath

            If System.IO.File.Exists(ls_DMSPath & "\TimeTracker_DMS\Task\" & wl_TmdID & "\" & FileName) = True Then
                System.IO.File.Delete(ls_DMSPath & "\TimeTracker_DMS\Task\" & wl_TmdID & "\" & FileName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new row for odt_Temp from the current screen values and appends it. Any failure,
    ''' such as a missing column, shows a message box and leaves the table without the new row.
    ''' </summary>
    Private Sub wp_AddTemp()
        Dim ldr_Row As System.Data.DataRow = odt_Temp.NewRow
        Dim ld_Hours As Double
        Try

            ' Times are stored as "HH:mm" text, so seconds are dropped before the hours are worked
            ' out.
            ldr_Row.Item("FromTime") = Format(dtpFromTime.Value, "HH:mm")
            ldr_Row.Item("ToTime") = Format(dtpToTime.Value, "HH:mm")
            ' Both strings parse to the same day, so the difference is in whole minutes. For
            ' example, 09:00 to 10:20 gives 80 minutes and 80/60 rounds to 1.33 hours. A To time
            ' earlier than the From time gives a negative value.
            ld_Hours = DateDiff(DateInterval.Minute, CDate(ldr_Row.Item("FromTime")), CDate(ldr_Row.Item("ToTime")))
            ld_Hours = Math.Round(ld_Hours / 60, 2)
            ldr_Row.Item("TmdNoOfHours") = ld_Hours

            ' When nothing is selected, 0 is stored as the ID and an empty name is stored, so the
            ' ID and name columns never hold DBNull from this path.
            If cboProject.SelectedValue = Nothing Then
                ldr_Row.Item("ProjectID") = 0
            Else
                ldr_Row.Item("ProjectID") = cboProject.SelectedValue
            End If
            If cboProject.Text = "" Then
                ldr_Row.Item("ProjectName") = ""
            Else
                ldr_Row.Item("ProjectName") = cboProject.Text
            End If
            If cboTask.SelectedValue = Nothing Then
                ldr_Row.Item("TaskID") = 0
            Else
                ldr_Row.Item("TaskID") = cboTask.SelectedValue
            End If
            If cboTask.Text = "" Then
                ldr_Row.Item("TaskName") = ""
            Else
                ldr_Row.Item("TaskName") = cboTask.Text
            End If
            If cboSubTask.SelectedValue = Nothing Then
                ldr_Row.Item("SubTaskID") = 0
            Else
                ldr_Row.Item("SubTaskID") = cboSubTask.SelectedValue
            End If
            If cboSubTask.Text = "" Then
                ldr_Row.Item("SubTaskName") = ""
            Else
                ldr_Row.Item("SubTaskName") = cboSubTask.Text
            End If
            If cboWork.SelectedValue = Nothing Then
                ldr_Row.Item("WorkID") = 0
            Else
                ldr_Row.Item("WorkID") = cboWork.SelectedValue
            End If
            If cboWork.Text = "" Then
                ldr_Row.Item("WorkName") = ""
            Else
                ldr_Row.Item("WorkName") = cboWork.Text
            End If
            If Trim(txtDescription.Text) = "" Then
                ldr_Row.Item("tmdtNotes") = ""
            Else
                ldr_Row.Item("tmdtNotes") = Trim(txtDescription.Text)
            End If
            ' Copies the form-level include-in-working-hours flag as it is at the moment the row
            ' is added.
            ldr_Row.Item("tsIncludeInWrkHrs") = wb_IncInWrkHrs
            odt_Temp.Rows.Add(ldr_Row)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the odt_Temp row whose primary key equals wl_TimeDetID, using the same field rules
    ''' as wp_AddTemp. The names are taken straight from each combo's Text.
    ''' </summary>
    Private Sub wp_EditTemp()
        Dim ld_Hours As Double
        Dim li_Ind As Integer
        Dim LdR_Temp As DataRow

        Try

            ' Rows.Find needs odt_Temp to have a primary key. If no row matches, the indexed
            ' access below fails and the error is shown in a message box, so nothing is changed.
            LdR_Temp = odt_Temp.Rows.Find(wl_TimeDetID)

            li_Ind = odt_Temp.Rows.IndexOf(LdR_Temp)
            odt_Temp.Rows(li_Ind).Item("FromTime") = Format(dtpFromTime.Value, "HH:mm")
            odt_Temp.Rows(li_Ind).Item("ToTime") = Format(dtpToTime.Value, "HH:mm")

            ld_Hours = DateDiff(DateInterval.Minute, dtpFromTime.Value, dtpToTime.Value)

            ' The hours come from the stored "HH:mm" strings, as in wp_AddTemp, so added and
            ' edited rows round the same way.
            ld_Hours = DateDiff(DateInterval.Minute, CDate(odt_Temp.Rows(li_Ind).Item("FromTime")), CDate(odt_Temp.Rows(li_Ind).Item("ToTime")))
            ld_Hours = Math.Round(ld_Hours / 60, 2)
            odt_Temp.Rows(li_Ind).Item("TmdNoOfHours") = ld_Hours
            If cboProject.SelectedValue = Nothing Then
                odt_Temp.Rows(li_Ind).Item("ProjectID") = 0
            Else
                odt_Temp.Rows(li_Ind).Item("ProjectID") = cboProject.SelectedValue
            End If
            odt_Temp.Rows(li_Ind).Item("ProjectName") = cboProject.Text
            If cboTask.SelectedValue = Nothing Then
                odt_Temp.Rows(li_Ind).Item("TaskID") = 0
            Else
                odt_Temp.Rows(li_Ind).Item("TaskID") = cboTask.SelectedValue
            End If
            odt_Temp.Rows(li_Ind).Item("TaskName") = cboTask.Text
            If cboSubTask.SelectedValue = Nothing Then
                odt_Temp.Rows(li_Ind).Item("SubTaskID") = 0
            Else
                odt_Temp.Rows(li_Ind).Item("SubTaskID") = cboSubTask.SelectedValue
            End If
            odt_Temp.Rows(li_Ind).Item("SubTaskName") = cboSubTask.Text
            If cboWork.SelectedValue = Nothing Then
                odt_Temp.Rows(li_Ind).Item("WorkID") = 0
            Else
                odt_Temp.Rows(li_Ind).Item("WorkID") = cboWork.SelectedValue
            End If

            odt_Temp.Rows(li_Ind).Item("WorkName") = cboWork.Text
            If Trim(txtDescription.Text) = "" Then
                odt_Temp.Rows(li_Ind).Item("tmdtNotes") = ""
            Else
                odt_Temp.Rows(li_Ind).Item("tmdtNotes") = Trim(txtDescription.Text)
            End If
            odt_Temp.Rows(li_Ind).Item("tsIncludeInWrkHrs") = wb_IncInWrkHrs

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Show the FTP Docs
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_ViewFTP()
        Dim ls_FileName As String
        Try

            ' Or evaluates both sides, so the current grid row is read even when wl_TmID is 0. A
            ' row with ftmdID 0, or any row while the timesheet has no ID, still points at the
            ' user's local file and is opened from its path. Other rows are fetched from the
            ' server by file name.
            If wl_TmID = 0 Or grdFTP.CurrentRow.Cells("ftmdID").Value = 0 Then
                ls_FileName = grdFTP.CurrentRow.Cells("ftmdFilePath").Value
                If System.IO.File.Exists(ls_FileName) = True Then

                    Process.Start(ls_FileName)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                End If
            Else
                ' Errors that wp_DwnldFileFrmFTP rethrows end up in the message box below.
                wp_DwnldFileFrmFTP(grdFTP.CurrentRow.Cells("ftmdFileName").Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Dwonload File from FTP and save it to Temp path
    ''' </summary>
    ''' <param name="ls_ViewFileName">File Name what you want to download</param>
    ''' <remarks></remarks>
    Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)

        Dim ls_User As String
        Dim ls_Pass As String
        Dim ls_FTPPath As String
        Dim ls_Path As String

        Dim fs As System.IO.FileStream = Nothing
        Dim response As System.Net.FtpWebResponse
        Dim request As System.Net.FtpWebRequest
        Dim responseStream As System.IO.Stream = Nothing
        Dim reader As System.IO.StreamReader = Nothing
        Dim buffer() As Byte
        Dim readCount As Int32
        Try

            ls_FTPPath = FTPURL
            ls_User = FTPUserID
            ls_Pass = FTPPassword
            ' A setting holding the text "Not Defined" stops the transfer and shows the settings
            ' prompt instead.
            If (ls_User <> "Not Defined") And (ls_Pass <> "Not Defined") And (ls_FTPPath <> "Not Defined") Then

                ' The local cache folder is named after wl_TmdID, matching the server folder the
                ' file is read from.
                ls_Path = "C:\Temp\TimeTracker_DMS\" & wl_TmdID
                If Directory.Exists(ls_Path) = False Then
                    Directory.CreateDirectory(ls_Path)
                End If
                ls_Path = ls_Path & "\" & ls_ViewFileName

                ' A file already in this timesheet's temp folder with the same name is opened as it is. The
                ' server copy is not fetched again while that local file remains.
                If File.Exists(ls_Path) = True Then
                    Process.Start(ls_Path)
                Else

                    request = System.Net.FtpWebRequest.Create(ls_FTPPath & "/TimeTracker_DMS/Task/" & wl_TmdID & "/" & ls_ViewFileName)
                    request.Credentials = New System.Net.NetworkCredential(ls_User, ls_Pass)
                    response = request.GetResponse
                    responseStream = response.GetResponseStream
                    fs = File.Create(ls_Path)
                    ' ReDim with an upper bound of 1024 gives a 1025-byte buffer. The loop copies
                    ' chunks until Read returns 0 at the end of the stream.
                    ReDim buffer(1024)
                    Do
                        readCount = responseStream.Read(buffer, 0, buffer.Length)
                        If readCount = 0 Then Exit Do
                        fs.Write(buffer, 0, readCount)
                    Loop
                    fs.Flush()
                    fs.Close()
                    ' Clearing fs here marks the download as complete, so the Finally block does
                    ' not delete the finished file.
                    fs = Nothing
                    Process.Start(ls_Path)

                End If
            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Download Path", MsgBoxStyle.Information, "TimeTracker")
            End If
            Exit Sub

        Catch exUri As System.UriFormatException
            ' URI, network and IO errors are rethrown, and any other exception also propagates
            ' because it is not caught. The caller therefore sees every failure.
            Throw exUri
        Catch exNet As System.Net.WebException
            Throw exNet
        Catch ex As System.IO.IOException
            Throw ex
        Finally
            ' The response stream is closed whether or not the download succeeded.
            If Not reader Is Nothing Then reader.Close() Else If Not responseStream Is Nothing Then responseStream.Close()
            ' fs is still set only when the copy stopped part way, so the partly written cache
            ' file is closed and deleted. Without this, the next view would open the truncated
            ' file as a cache hit.
            If Not fs Is Nothing Then
                fs.Close()
                File.Delete(ls_Path)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Upload the files to FTP server
    ''' </summary>
    ''' <param name="FileName">File Path what you want to Upload</param>
    ''' <remarks></remarks>
    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)

        ' Sends one local file to the current entry's server folder and creates that folder first
        ' when the existence check fails. Only the file name part of FileName is used on the
        ' server, so two local files with the same name map to the same server path.
        Dim ls_FilePath As String
        Dim ls_Pass As String
        Dim ls_FTPPath As String
        Dim ls_User As String
        Dim ls_DirepePath As String
        Dim fs As FileStream = Nothing
        Dim stmFtp As Stream = Nothing
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        ls_DirepePath = String.Empty
        'Look at Class FtpWebRequest and WebRequestMethods.Ftp for more information
        'about the ftp command

        Try
            ls_FTPPath = FTPURL
            ls_User = FTPUserID
            ls_Pass = FTPPassword

            If (ls_User <> "Not Defined") And (ls_Pass <> "Not Defined") And (ls_FTPPath <> "Not Defined") Then

                ls_DirepePath = ls_FTPPath & "/TimeTracker_DMS/Task/" & wl_TmdID

                ' Any failure in the check, not only a missing folder, leads to a MakeDirectory
                ' request. If that request fails, a WebException is shown and rethrown.
                If wf_CheckDirectoryOnFTP(ls_DirepePath) = False Then
                    request = System.Net.WebRequest.Create(ls_DirepePath)
                    request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                    request.Credentials = New System.Net.NetworkCredential(ls_User, ls_Pass)
                    response = request.GetResponse
                    response.Close()
                    response = Nothing
                End If

                request = System.Net.WebRequest.Create(ls_DirepePath & "/" & System.IO.Path.GetFileName(FileName))
                request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                request.Credentials = New System.Net.NetworkCredential(ls_User, ls_Pass)
                ' With no proxy, the upload connects straight to the FTP host.
                request.Proxy = Nothing
                stmFtp = request.GetRequestStream()

                ls_FilePath = FileName


                'Compose a File Stream to read the file 
                fs = File.Open(ls_FilePath, FileMode.Open)

                ' A 1025-byte buffer; the local file is streamed in chunks until Read returns 0.
                Dim buffer(1024) As Byte
                Dim read As Integer


                While (True)
                    read = fs.Read(buffer, 0, buffer.Length)
                    If (read = 0) Then
                        Exit While
                    End If
                    stmFtp.Write(buffer, 0, read)
                End While

                'close the request stream
                stmFtp.Close()
                'Get Response
                response = request.GetResponse()

            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Upload Path", MsgBoxStyle.Information, "TimeTracker")

            End If

        Catch exUri As System.UriFormatException
            Throw exUri
        Catch ex1 As System.IO.IOException
            MsgBox(ex1.Message, MsgBoxStyle.Critical, "TimeTracker")
            Throw ex1
        Catch exNet As System.Net.WebException
            MsgBox(exNet.Message, MsgBoxStyle.Critical, "TimeTracker")
            Throw exNet
        Finally
            ' The response, the local file and the request stream are released on every exit.
            ' Closing an already closed stream again is harmless.
            If Not response Is Nothing Then response.Close()
            If Not fs Is Nothing Then fs.Close()
            If Not stmFtp Is Nothing Then stmFtp.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Check the Directory Exist or not
    ''' </summary>
    ''' <param name="DirPath">Directory Path what you want to check</param>
    ''' <returns>Return the Boolean True/False</returns>
    ''' <remarks></remarks>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        ' Starts as True and turns False only when the PrintWorkingDirectory request throws. Any
        ' error, including bad credentials or an unreachable host, is read as "directory missing".
        wf_CheckDirectoryOnFTP = True
        Dim ls_UserID, ls_Password As String
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Try
            ls_UserID = FTPUserID
            ls_Password = FTPPassword
            request = System.Net.WebRequest.Create(DirPath)

            request.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)
            ' Only whether the request succeeds is used; the reply's contents are ignored.
            request.Method = System.Net.WebRequestMethods.Ftp.PrintWorkingDirectory
            response = request.GetResponse()
        Catch ex As Exception
            wf_CheckDirectoryOnFTP = False
        Finally
            If Not response Is Nothing Then
                response.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Check the Directory Exist or not
    ''' </summary>
    ''' <param name="DirPath">Directory Path what you want to check</param>
    ''' <returns>Return the Boolean True/False</returns>
    ''' <remarks></remarks>
    Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
        ' Used by wp_DeleteFileFrom_FTP with the full file path. A ListDirectory request that
        ' completes counts as "exists", and any exception returns False.
        wf_CheckDirectoryOnFTPDel = True
        Dim ls_UserID, ls_Password As String
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Try
            ls_UserID = FTPUserID
            ls_Password = FTPPassword
            request = System.Net.WebRequest.Create(DirPath)

            request.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            response = request.GetResponse()
        Catch ex As Exception
            wf_CheckDirectoryOnFTPDel = False
        Finally
            If Not response Is Nothing Then
                response.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Delete the file from FTP server
    ''' </summary>
    ''' <param name="FileName">File path what you want to delete from FTP Server</param>
    ''' <remarks></remarks>
    Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)
        'Get the object used to communicate with the server.
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim ls_FTPPath As String, ls_Pass As String
        Dim ls_User As String
        Dim ls_DirepePath As String
        ' Deletes one file from the current entry's server folder. When the existence check fails
        ' for any reason, nothing is sent and no error is raised.
        ls_DirepePath = String.Empty
        Try
            ls_FTPPath = FTPURL
            ls_User = FTPUserID
            ls_Pass = FTPPassword
            ' Unlike upload and download, there is no "Not Defined" check here. The settings go
            ' straight into the URI.
            ls_DirepePath = ls_FTPPath & "/TimeTracker_DMS/Task/" & wl_TmdID
            If wf_CheckDirectoryOnFTPDel(ls_DirepePath & "/" & FileName) = True Then
                request = System.Net.WebRequest.Create(ls_DirepePath & "/" & FileName)
                request.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                request.Credentials = New System.Net.NetworkCredential(ls_User, ls_Pass)
                response = request.GetResponse()
                request = Nothing
            End If
        Catch ex As Exception
            ' Errors from the delete request itself are passed to the caller, and the response is
            ' still closed in Finally.
            Throw ex
        Finally
            If Not response Is Nothing Then
                response.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Check the Doc Uplaod/Download Functionality Enable or Disable
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_IsFTPEnabled()
        Try
            ' Caches the FTP switch in wb_FTP_Enable, so code that reads the flag sees the setting
            ' as of this call.
            wb_FTP_Enable = FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Fill the cboRsn
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillcboRsn()
        Dim ls_SQLstmt As String
        Try
            ' Active child entries under the OTReason parent make up the reason list. The IDs come
            ' from the program's own enum and value parser, so no user text goes into this query.
            ls_SQLstmt = "SELECT usrcID,usrcName " & _
                          "FROM usrChild " & _
                          " WHERE usrpID = " & EnumDBNames.OTReason & "" & _
                          " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""

            cboOTReason.DataSource = clsDataStore.Access.FillStatement(ls_SQLstmt)
            cboOTReason.DisplayMember = "usrcName"
            cboOTReason.ValueMember = "usrcID"
            If cboOTReason.Items.Count > 0 Then
                ' Binding a data source selects the first item. Setting the index to -1 leaves no
                ' reason chosen until the user picks one.
                cboOTReason.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one overtime reason row for wl_TmID with the chosen reason (0 when none), the
    ''' description and wd_OTHrs. Errors are rethrown so the caller's surrounding save can handle
    ''' them.
    ''' </summary>
    Private Sub wp_AddOTReason()
        Dim li_CatId As Long
        Dim ls_Desc As String
        Dim ls_InsertSql As String
        Try
            If cboOTReason.SelectedValue = Nothing Then
                li_CatId = 0
            Else
                li_CatId = cboOTReason.SelectedValue
            End If

            If Trim(txtOTDescription.Text) = "" Then
                ls_Desc = ""
            Else
                ' Single quotes are doubled because the text goes inside a quoted SQL literal. For
                ' example, O'Brien is stored through 'O''Brien'.
                ls_Desc = Trim(txtOTDescription.Text.Replace("'", "''"))
            End If
            'insert OT Reason details to OTReasonTimesheet table
            ls_InsertSql = "INSERT INTO OTReasonTimesheet(tmID,ortReason_usrcID,ortDescription,ortHours) VALUES(" & wl_TmID & "," & li_CatId & ",'" & ls_Desc & "'," & Convert.ToString(wd_OTHrs, System.Globalization.CultureInfo.InvariantCulture) & ")"

            ' Writes go through OAccessTrans, while reads in this file use clsDataStore.Access.
            OAccessTrans.InsertStatement(ls_InsertSql)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the overtime reason with the same field rules as wp_AddOTReason. Whether it inserts or
    ''' updates depends on wl_OTID.
    ''' </summary>
    Private Sub wp_EditOTReason()
        Dim li_CatId As Long
        Dim ls_Desc As String
        Dim se_UpdateSql As String
        Dim ls_InsertSql As String
        Try
            If cboOTReason.SelectedValue = Nothing Then
                li_CatId = 0
            Else
                li_CatId = cboOTReason.SelectedValue
            End If
            If Trim(txtOTDescription.Text) = "" Then
                ls_Desc = ""
            Else
                ls_Desc = Trim(txtOTDescription.Text.Replace("'", "''"))
            End If


            ' wl_OTID of 0 means no row was found for this timesheet, so a new one is inserted. It
            ' is only as current as the last wp_GetOTID call.
            If wl_OTID = 0 Then
                'insert OT Reason details to OTReasonTimesheet table
                ls_InsertSql = "INSERT INTO OTReasonTimesheet(tmID,ortReason_usrcID,ortDescription,ortHours) VALUES(" & wl_TmID & "," & li_CatId & ",'" & ls_Desc & "'," & Convert.ToString(wd_OTHrs, System.Globalization.CultureInfo.InvariantCulture) & ")"

                OAccessTrans.InsertStatement(ls_InsertSql)
            Else
                'update OT Reason details to OTReasonTimesheet table
                se_UpdateSql = "UPDATE OTReasonTimesheet SET ortReason_usrcID = " & li_CatId & ", ortDescription = '" & ls_Desc & "', ortHours = " & Convert.ToString(wd_OTHrs, System.Globalization.CultureInfo.InvariantCulture) & " WHERE tmID = " & wl_TmID

                OAccessTrans.UpdateStatement(se_UpdateSql)

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes all overtime reason rows for wl_TmID, sending the DELETE only when the count is
    ''' above zero. Errors are rethrown.
    ''' </summary>
    Private Sub wp_DeleteOT()
        Dim ls_SQLstmt As String
        Dim ll_OTCount As Long
        Try
            ls_SQLstmt = "SELECT COUNT(tmID) FROM OTReasonTimesheet WHERE tmID = " & wl_TmID
            ' IIf evaluates both arguments, so the count query runs twice whatever the result. A
            ' DBNull result counts as 0.
            ll_OTCount = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQLstmt)), 0, clsDataStore.Access.GetSingleValue(ls_SQLstmt))

            If ll_OTCount > 0 Then
                ls_SQLstmt = "DELETE FROM OTReasonTimesheet WHERE tmID = " & wl_TmID
                OAccessTrans.DeleteStatement(ls_SQLstmt)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub wp_GetOTID()
        Dim ls_SQLstmt As String
        Try
            ls_SQLstmt = "SELECT ortID FROM OTReasonTimesheet WHERE tmID = " & wl_TmID
            ' Loads the ortID of the timesheet's reason row into wl_OTID. A DBNull result becomes
            ' 0, which tells wp_EditOTReason to insert.
            wl_OTID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQLstmt)), 0, clsDataStore.Access.GetSingleValue(ls_SQLstmt))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the saved overtime reason for wl_TmID using the first row found. When there is no row,
    ''' the combo, description and label are left as they were.
    ''' </summary>
    Private Sub wp_RetOTDetails()
        Dim ls_SQLstmt As String
        Dim ldt_OTReason As New DataTable
        Try
            ls_SQLstmt = "SELECT ortReason_usrcID,ortDescription,ortHours " & _
                            " FROM OTReasonTimesheet " & _
                            " WHERE tmID = " & wl_TmID
            clsDataStore.Access.FillStatement(ls_SQLstmt, ldt_OTReason)
            If ldt_OTReason.Rows.Count > 0 Then
                If ldt_OTReason.Rows(0).IsNull("ortReason_usrcID") Then
                    ' A null reason selects value 0, while a stored reason also enables the combo.
                    ' The description box follows the same pattern below.
                    cboOTReason.SelectedValue = 0
                Else
                    cboOTReason.SelectedValue = ldt_OTReason.Rows(0).Item("ortReason_usrcID")
                    cboOTReason.Enabled = True
                End If

                If ldt_OTReason.Rows(0).IsNull("ortDescription") Then
                    txtOTDescription.Text = ""
                Else
                    txtOTDescription.Text = ldt_OTReason.Rows(0).Item("ortDescription")
                    txtOTDescription.Enabled = True
                End If

                If ldt_OTReason.Rows(0).IsNull("ortHours") Then
                    ' The label always keeps the "OT hrs : " prefix, and the stored hours are
                    ' appended only when present.
                    lblOtHrs.Text = "OT hrs : "
                Else
                    lblOtHrs.Text = "OT hrs : " & ldt_OTReason.Rows(0).Item("ortHours")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region
End Class
