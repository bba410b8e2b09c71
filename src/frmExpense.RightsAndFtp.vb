' These are the rights, tab-visibility, FTP-file and search-list routines of the expense form.
' They all share the form's state, chiefly wl_ModID, wl_ExpID and the wb_Add/wb_Modify/wb_Delete
' flags that gp_CheckModuleRights fills in. When the form loads, the module ID decides which
' controls and toolbar items stay visible and enabled. A file is opened either from its local path
' or through the per-expense FTP folder, which is named from wl_ExpID. The search combos are
' filled from SQL built from the current user's employee ID, and the subtask list depends on the
' task chosen first.
Imports System.IO
Imports System.Net
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region " Fields "

#End Region

#Region "Functions and Procedures"

    ''' <summary>
    ''' The module ID picks a layout and has gp_CheckModuleRights set the three right flags; those
    ''' flags then enable or disable toolbar items 0, 2 and 4.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips every change in this routine, so all controls keep the
            ' state the designer gave them.
            If ObjectForm.gl_ProfileID <> -1 Then
                Select Case wl_ModID
                    ' Module 4 hides the employee search combo and the project/work add and
                    ' refresh buttons, then moves the remaining search fields up and shrinks the
                    ' search group to 298×130 to close the gap.
                    Case 4
                        gp_CheckModuleRights(4, wb_Add, wb_Modify, wb_Delete)
                        cboSEmployee.Visible = False
                        lblSEmployee.Visible = False
                        btnAddProject.Visible = False
                        btnAddWork.Visible = False
                        btnRefProject.Visible = False
                        btnRefWork.Visible = False
                        ' Labels sit at x 42–43 and inputs at x 111, and the rows step down by
                        ' about 27 px each (273, 300, 327, 353, 381).
                        lblProject.Location = New System.Drawing.Point(43, 276)
                        cboProject.Location = New System.Drawing.Point(111, 273)
                        lblWork.Location = New System.Drawing.Point(42, 303)
                        cboWork.Location = New System.Drawing.Point(111, 300)
                        lblTask.Location = New System.Drawing.Point(42, 330)
                        cboTask.Location = New System.Drawing.Point(111, 327)
                        lblSubtask.Location = New System.Drawing.Point(42, 357)
                        cboSubtask.Location = New System.Drawing.Point(111, 353)
                        lblNote.Location = New System.Drawing.Point(42, 384)
                        txtNote.Location = New System.Drawing.Point(111, 381)
                        grpsearch.ExpandedSize = New System.Drawing.Size(298, 130)
                        btnSearch.Location = New System.Drawing.Point(89, 75)
                        btnShowAll.Location = New System.Drawing.Point(207, 75)

                    ' Module 20 hides toolbar items 0–5 and every add/edit/delete/view button for
                    ' expenses, links, attachments and FTP files, and shows the employee name
                    ' instead.
                    Case 20
                        gp_CheckModuleRights(20, wb_Add, wb_Modify, wb_Delete)
                        tsExpense.Items.Item(0).Visible = False
                        tsExpense.Items.Item(1).Visible = False
                        tsExpense.Items.Item(2).Visible = False
                        tsExpense.Items.Item(3).Visible = False
                        tsExpense.Items.Item(4).Visible = False
                        tsExpense.Items.Item(5).Visible = False
                        lblEmployee.Visible = True
                        txtEmpName.Visible = True
                        btnAddProject.Visible = False
                        btnAddWork.Visible = False
                        btnRefProject.Visible = False
                        btnRefWork.Visible = False
                        btnAddExpense.Visible = False
                        btnEditExpense.Visible = False
                        btnDeleteExpense.Visible = False
                        btnViewLink.Visible = False
                        btnAddLink.Visible = False
                        btnDeleteLink.Visible = False
                        btnViewAtt.Visible = False
                        btnAddAtt.Visible = False
                        btnDeleteAtt.Visible = False
                        btnVieFTP.Visible = False
                        btnAddFTP.Visible = False
                        btnDeleteFTP.Visible = False
                        lblOrgange.Text = "(Org)"
                    ' Same hiding as module 20; the only difference is the text put in lblOrgange.
                    Case 37
                        gp_CheckModuleRights(37, wb_Add, wb_Modify, wb_Delete)
                        tsExpense.Items.Item(0).Visible = False
                        tsExpense.Items.Item(1).Visible = False
                        tsExpense.Items.Item(2).Visible = False
                        tsExpense.Items.Item(3).Visible = False
                        tsExpense.Items.Item(4).Visible = False
                        tsExpense.Items.Item(5).Visible = False
                        lblEmployee.Visible = True
                        txtEmpName.Visible = True
                        btnAddProject.Visible = False
                        btnAddWork.Visible = False
                        btnRefProject.Visible = False
                        btnRefWork.Visible = False
                        btnAddExpense.Visible = False
                        btnEditExpense.Visible = False
                        btnDeleteExpense.Visible = False
                        btnViewLink.Visible = False
                        btnAddLink.Visible = False
                        btnDeleteLink.Visible = False
                        btnViewAtt.Visible = False
                        btnAddAtt.Visible = False
                        btnDeleteAtt.Visible = False
                        btnVieFTP.Visible = False
                        btnAddFTP.Visible = False
                        btnDeleteFTP.Visible = False
                        lblOrgange.Text = "(PM)"
                    ' Unlike modules 20 and 37, module 47 leaves the project/work add and refresh
                    ' buttons as they are.
                    Case 47
                        gp_CheckModuleRights(47, wb_Add, wb_Modify, wb_Delete)
                        tsExpense.Items.Item(0).Visible = False
                        tsExpense.Items.Item(1).Visible = False
                        tsExpense.Items.Item(2).Visible = False
                        tsExpense.Items.Item(3).Visible = False
                        tsExpense.Items.Item(4).Visible = False
                        tsExpense.Items.Item(5).Visible = False
                        lblEmployee.Visible = True
                        txtEmpName.Visible = True
                        btnAddExpense.Visible = False
                        btnEditExpense.Visible = False
                        btnDeleteExpense.Visible = False
                        btnViewLink.Visible = False
                        btnAddLink.Visible = False
                        btnDeleteLink.Visible = False
                        btnViewAtt.Visible = False
                        btnAddAtt.Visible = False
                        btnDeleteAtt.Visible = False
                        btnVieFTP.Visible = False
                        btnAddFTP.Visible = False
                        btnDeleteFTP.Visible = False
                        lblOrgange.Text = "(RM)"
                End Select
                ' Toolbar items 0 and 2 first follow the add right alone.
                If wb_Add = False Then
                    tsExpense.Items.Item(0).Enabled = False
                    tsExpense.Items.Item(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsExpense.Items.Item(0).Enabled = True
                    tsExpense.Items.Item(2).Enabled = True
                End If

                ' This only acts when both rights agree, so it never changes what the block above
                ' set. With Add=True and Modify=False the items stay enabled, and with Add=False
                ' and Modify=True they stay disabled.
                If wb_Modify = False And wb_Add = False Then
                    tsExpense.Items.Item(0).Enabled = False
                    tsExpense.Items.Item(2).Enabled = False
                ElseIf wb_Modify = True And wb_Add = True Then
                    tsExpense.Items.Item(0).Enabled = True
                    tsExpense.Items.Item(2).Enabled = True
                End If

                ' Toolbar item 4 follows the delete right.
                If wb_Delete = False Then
                    tsExpense.Items.Item(4).Enabled = False
                ElseIf wb_Delete = True Then
                    tsExpense.Items.Item(4).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' After a grid row is clicked, toolbar item 2 follows the modify right, which replaces the
    ''' state that the add right gave it at load.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If wb_Modify = True Then
                    tsExpense.Items.Item(2).Enabled = True

                ElseIf wb_Modify = False Then
                    tsExpense.Items.Item(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Tab 1 follows LinkEnable, tab 2 follows DMSEnable and tab 3 follows FTPEnable; tab 0 is not
    ''' touched here.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            If LinkEnable = True Then
                utcExpense.Tabs.Item(1).Visible = True
            Else
                utcExpense.Tabs.Item(1).Visible = False
            End If

            If FTPEnable = True Then
                utcExpense.Tabs.Item(3).Visible = True
            Else
                utcExpense.Tabs.Item(3).Visible = False
            End If

            If DMSEnable = True Then
                utcExpense.Tabs.Item(2).Visible = True
            Else
                utcExpense.Tabs.Item(2).Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file of the FTP grid's current row, either straight from disk or by downloading it
    ''' first.
    ''' </summary>
    Private Sub wp_ViewFTP()
        Dim ls_File_name As String

        Try
            ' VB's Or evaluates both sides, so CurrentRow is read even when wl_ExpID is 0. With no
            ' current row the exception ends in the message box below.
            If wl_ExpID = 0 Or grdFTP.CurrentRow.Cells("fexID").Value = 0 Then
                ls_File_name = grdFTP.CurrentRow.Cells("fexFilePath").Value
                If File.Exists(ls_File_name) = True Then
                    System.Diagnostics.Process.Start(ls_File_name)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
            Else
                ' The download routine rethrows its URI, web and IO errors, so they surface here
                ' as a critical message box.
                wp_DwnldFileFrmFTP(grdFTP.CurrentRow.Cells("fexFileName").Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Downloads go to a folder named by the expense ID under C:\Temp\TimeTracker_DMS, which is
    ''' created on first use, and are then opened with the program associated with the file type.
    ''' </summary>
    Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)
        Dim ls_FtpUserID As String
        Dim ls_FtpPassword As String
        Dim ls_FtpURL As String

        Dim ftpStream As Stream = Nothing
        Dim fs As FileStream = Nothing
        Dim reader As StreamReader = Nothing
        Dim request As FtpWebRequest
        Dim response As FtpWebResponse
        Dim buf() As Byte
        Dim read As Integer
        ' Each expense has its own local subfolder. Example: ID 12 gives <gs_TempDMSFolder>\12,
        ' which matches the server folder .../Expense/12.
        Dim ls_TempFolder As String = gs_TempDMSFolder + "\" + CStr(wl_ExpID)

        Try
            ls_FtpURL = BasCommon.FTPURL
            ls_FtpUserID = BasCommon.FTPUserID
            ls_FtpPassword = BasCommon.FTPPassword

            ' All three FTP settings must differ from the "Not Defined" sentinel, or nothing is
            ' contacted and the settings message is shown.
            If ls_FtpUserID <> "Not Defined" And ls_FtpPassword <> "Not Defined" And ls_FtpURL <> "Not Defined" Then
                If Directory.Exists(ls_TempFolder) = False Then
                    Directory.CreateDirectory(ls_TempFolder)
                End If

                ' A file already in the local folder is opened as it is, so it is not fetched from
                ' the server again.
                If (File.Exists(ls_TempFolder + "\" + ls_ViewFileName)) Then
                    System.Diagnostics.Process.Start(ls_TempFolder + "\" + ls_ViewFileName)
                Else
                    ' download file
                    request = DirectCast(WebRequest.Create(ls_FtpURL + "/TimeTracker_DMS/Expense/" + CStr(wl_ExpID) + "/" + ls_ViewFileName), FtpWebRequest)
                    request.Credentials = New NetworkCredential(ls_FtpUserID, ls_FtpPassword)
                    response = DirectCast(request.GetResponse(), FtpWebResponse)
                    ftpStream = response.GetResponseStream

                    ' Get the FTP Server's Response Stream 
                    fs = File.Create(ls_TempFolder + "\" + ls_ViewFileName)
                    ' Open a File Stream to Write the Downloaded File 

                    ' Read bytes from the FTP Stream, write them to the File Stream 
                    buf = New [Byte](1024) {}
                    ' New Byte(1024) has an upper bound of 1024, so the buffer holds 1025 bytes. A
                    ' 3000-byte file is read as 1025, 1025 and 950 bytes, and then a read of 0
                    ' ends the loop.
                    While True
                        read = ftpStream.Read(buf, 0, buf.Length)
                        If read = 0 Then
                            Exit While
                        End If
                        fs.Write(buf, 0, read)
                    End While
                    fs.Flush()
                    ' The file is closed before the viewer starts, so it is complete on disk and
                    ' not held open for writing. Clearing fs tells Finally the copy is complete.
                    fs.Close()
                    fs = Nothing

                    System.Diagnostics.Process.Start(ls_TempFolder + "\" + ls_ViewFileName)

                End If
            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Download Path", MsgBoxStyle.Information, "TimeTracker")
                Exit Sub
            End If

        Catch ex As UriFormatException
            Throw ex
        Catch ex As WebException
            Throw ex
        Catch ex As IOException
            Throw ex
        Finally
            ' reader is tested first, but only ftpStream is ever assigned here, so the ElseIf
            ' branch is the one that closes the server stream.
            If reader IsNot Nothing Then
                reader.Close()
            ElseIf ftpStream IsNot Nothing Then
                ftpStream.Close()
            End If
            ' fs is still set only when the copy stopped part way. The half-written file is closed
            ' and deleted, so the cache check above will not later open an incomplete file.
            If fs IsNot Nothing Then
                fs.Close()
                File.Delete(ls_TempFolder + "\" + ls_ViewFileName)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Uploads a local file into the expense's server folder and creates that folder first when
    ''' listing it fails.
    ''' </summary>
    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)
        Dim ftpStream As Stream = Nothing
        Dim fs As FileStream = Nothing
        Dim clientRequest As FtpWebRequest
        Dim ftpResponse As FtpWebResponse = Nothing
        Dim ls_FTPServerInputPath As String = String.Empty
        Dim buffer() As Byte
        Dim bytesread As Integer
        Dim lsFileName As String
        Dim ls_FtpUserID As String
        Dim ls_FtpPassword As String
        Dim ls_FtpURL As String

        Try
            ls_FtpURL = BasCommon.FTPURL
            ls_FtpUserID = BasCommon.FTPUserID
            ls_FtpPassword = BasCommon.FTPPassword
            If ls_FtpUserID <> "Not Defined" And ls_FtpPassword <> "Not Defined" And ls_FtpURL <> "Not Defined" Then
                ls_FTPServerInputPath = ls_FtpURL + "/TimeTracker_DMS/Expense/" + CStr(wl_ExpID)
                ' wl_ExpID names the server folder, so it must hold the expense's ID before this
                ' is called. Example: ID 12 gives <FTPURL>/TimeTracker_DMS/Expense/12.
                ' The folder is looked for by listing it (a print-working-directory request does
                ' not enter it, so it never reports the folder missing).
                If wf_CheckDirectoryOnFTPDel(ls_FTPServerInputPath + "/") = False Then
                    'create directory
                    clientRequest = CType(WebRequest.Create(ls_FTPServerInputPath), System.Net.FtpWebRequest)
                    ' MakeDirectory creates only the last path segment, so the
                    ' TimeTracker_DMS/Expense parent folders must already exist on the server.
                    clientRequest.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                    clientRequest.Credentials = New System.Net.NetworkCredential(ls_FtpUserID, ls_FtpPassword)
                    ftpResponse = CType(clientRequest.GetResponse, System.Net.FtpWebResponse)
                    ftpResponse.Close()
                End If
                ' File upload 
                clientRequest = CType(WebRequest.Create(ls_FTPServerInputPath + "/" + Path.GetFileName(FileName)), System.Net.FtpWebRequest)
                ' The remote name is only the file-name part of the local path, so an upload with
                ' the same name goes to the same remote file.
                clientRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                clientRequest.Credentials = New System.Net.NetworkCredential(ls_FtpUserID, ls_FtpPassword)
                clientRequest.Proxy = Nothing ' perform file transfer faster
                ftpStream = clientRequest.GetRequestStream()

                lsFileName = FileName
                ' FileMode.Open requires the local file to exist; a missing file raises an
                ' IOException, which is shown and rethrown below.
                fs = File.Open(lsFileName, FileMode.Open)
                buffer = New [Byte](1024) {}
                ' Copies in chunks of up to 1025 bytes until Read returns 0.
                While True
                    bytesread = fs.Read(buffer, 0, buffer.Length)
                    If bytesread = 0 Then
                        Exit While
                    End If
                    ftpStream.Write(buffer, 0, bytesread)
                End While
                ' Closing the request stream finishes sending the data; GetResponse then waits for
                ' the server's reply to the upload.
                ftpStream.Close()
                ftpResponse = CType(clientRequest.GetResponse, System.Net.FtpWebResponse)
            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Upload Path", MsgBoxStyle.Information, "TimeTracker")
                Exit Sub
            End If
        Catch ex As UriFormatException
            ' URI errors are passed to the caller without a message box, while IO and web errors
            ' are shown here and then rethrown.
            Throw ex
        Catch ex As IOException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Throw ex
        Catch ex As Net.WebException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Throw ex
        Finally
            ' The response, the local file and the request stream are each closed only if they
            ' were obtained. The stream may be closed a second time after the normal path already
            ' closed it.
            If ftpResponse IsNot Nothing Then
                ftpResponse.Close()
            End If
            If fs IsNot Nothing Then
                fs.Close()
            End If
            If ftpStream IsNot Nothing Then
                ftpStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a ListDirectory request on DirPath gets a response. Any exception,
    ''' including bad credentials or an unreachable server, gives False.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        Dim ls_FtpUserID As String
        Dim ls_FtpPassword As String
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim CheckRes As Boolean = True
        Try
            ls_FtpUserID = BasCommon.FTPUserID
            ls_FtpPassword = BasCommon.FTPPassword
            request = CType(WebRequest.Create(DirPath), System.Net.FtpWebRequest)
            request.Credentials = New System.Net.NetworkCredential(ls_FtpUserID, ls_FtpPassword)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            response = CType(request.GetResponse(), System.Net.FtpWebResponse)
        Catch ex As Exception
            CheckRes = False
        Finally
            If response IsNot Nothing Then
                response.Close()
            End If
        End Try

        wf_CheckDirectoryOnFTP = CheckRes
    End Function

    ''' <summary>
    ''' Works exactly like wf_CheckDirectoryOnFTP; the upload uses it to test the folder and the
    ''' delete uses it to test a file path.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
        Dim ls_FtpUserID As String
        Dim ls_FtpPassword As String
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim CheckRes As Boolean = True
        Try
            ls_FtpUserID = BasCommon.FTPUserID
            ls_FtpPassword = BasCommon.FTPPassword
            request = CType(WebRequest.Create(DirPath), System.Net.FtpWebRequest)
            request.Credentials = New System.Net.NetworkCredential(ls_FtpUserID, ls_FtpPassword)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            response = CType(request.GetResponse(), System.Net.FtpWebResponse)
        Catch ex As Exception
            CheckRes = False
        Finally
            If response IsNot Nothing Then
                response.Close()
            End If
        End Try

        wf_CheckDirectoryOnFTPDel = CheckRes
    End Function

    ''' <summary>
    ''' wp_DeleteFileFrom_FTP
    ''' </summary>
    ''' <paramref name="FileName">string</paramref>
    Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)
        Dim request As System.Net.FtpWebRequest = Nothing
        Dim ftpResponse As System.Net.FtpWebResponse = Nothing
        Dim ls_FTPServerInputPath As String = String.Empty
        Dim ls_FtpUserID As String
        Dim ls_FtpPassword As String
        Dim ls_FtpURL As String
        Try

            ' The file is looked for in the folder of the current wl_ExpID, so that ID must be set
            ' to the owning expense before the call.
            ls_FtpURL = BasCommon.FTPURL
            ls_FtpUserID = BasCommon.FTPUserID
            ls_FtpPassword = BasCommon.FTPPassword
            ls_FTPServerInputPath = ls_FtpURL + "/TimeTracker_DMS/Expense/" + CStr(wl_ExpID)
            ' The delete is sent only when listing the file's path succeeds. A failed listing
            ' skips it silently, with no message and no exception.
            If wf_CheckDirectoryOnFTPDel(ls_FTPServerInputPath + "/" + FileName) = True Then
                'Delete file 
                request = CType(WebRequest.Create(ls_FTPServerInputPath + "/" + FileName), System.Net.FtpWebRequest)
                request.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                request.Credentials = New System.Net.NetworkCredential(ls_FtpUserID, ls_FtpPassword)
                ftpResponse = CType(request.GetResponse(), System.Net.FtpWebResponse)
                request = Nothing
            End If

        Catch ex As Exception
            ' Any failure of the delete request goes to the caller.
            Throw ex
        Finally
            If ftpResponse IsNot Nothing Then
                ftpResponse.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the FTPEnable setting into the form's wb_FTP_Enable flag.
    ''' </summary>
    Private Sub wp_IsFTPEnabled()
        Try
            wb_FTP_Enable = FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Function and Procedures for Search"

    ''' <summary>
    ''' Fills the employee search combo; which employees are offered depends on wl_ModID.
    ''' </summary>
    Private Sub wp_FillCboEmployee()

        Dim ls_SQL As String = ""

        Try
            ' Modules 4 and 20 list every employee with no leave date. For any module ID not
            ' listed here ls_SQL stays empty.
            Select Case wl_ModID
                Case 4
                    ls_SQL = "SELECT empID,empName FROM Employee  WHERE empLeaveDate IS NULL ORDER BY empName"
                Case 20
                    ls_SQL = "SELECT empID,empName FROM Employee  WHERE empLeaveDate IS NULL ORDER BY empName"
                Case 47
                    ' Module 47 lists only employees whose reporting manager is the logged-in
                    ' employee, with no leave-date filter.
                    ls_SQL = "SELECT empID,empName,empAddress,empMobileNo,empEmail " & _
                             "FROM Employee WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID
                Case 37
                    ' UNION drops rows found by both parts, so an employee appears once.
                    ' The second part matches only the current user's own row.
                    ls_SQL = "SELECT DISTINCT(EmployeeProject.empID),Employee.empName, empAddress, empMobileNo, empEmail " & _
                            " FROM (EmployeeProject " & _
                            " LEFT JOIN Employee ON Employee.empID = EmployeeProject.empID)" & _
                            " LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                            " WHERE Project.empID = " & ObjectForm.gl_EmpID & _
                            " UNION " & _
                            " SELECT DISTINCT(Employee.empID),empName,empAddress,empMobileNo,empEmail " & _
                            " FROM Employee" & _
                            " LEFT JOIN Project ON Project.empID = Employee.empID " & _
                            " WHERE Project.empID = " & ObjectForm.gl_EmpID & _
                            " ORDER BY empName"
            End Select

            ' The query's rows are bound directly: empName is shown and empID is the value.
            Dim dttable As DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            cboSEmployee.DataSource = dttable
            cboSEmployee.DisplayMember = "empName"
            cboSEmployee.ValueMember = "empID"
            ' Clearing the selection after binding leaves no employee preselected.
            If cboSEmployee.Items.Count > 0 Then
                cboSEmployee.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists only the active tasks assigned to the logged-in employee, sorted by name.
    ''' ClsValueParser formats True in the form the query expects.
    ''' </summary>
    Private Sub wp_FillCboTask()
        Try
            Dim ls_SQL As String = " SELECT Task.tsID, Task.tsName FROM EmployeeTask" & _
                                    " LEFT JOIN Task ON EmployeeTask.tsID = Task.tsID " & _
                                    " WHERE EmployeeTask.empID=" & ObjectForm.gl_EmpID & _
                                    " AND tsIsActive = " & ClsValueParser.BooleanValue(True) & _
                                    "  ORDER BY tsName Asc"
            Dim dttable As DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            cboTask.DataSource = dttable
            cboTask.DisplayMember = "tsName"
            cboTask.ValueMember = "tsID"
            If cboTask.Items.Count > 0 Then
                cboTask.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the subtasks for the task chosen in cboTask, so cboTask must be filled and selected
    ''' first.
    ''' </summary>
    Private Sub wp_FillCboSubTask()
        Try
            Dim ll_TaskID As Long
            cboSubtask.Text = ""
            ' With no task selected the ID becomes 0, and the query then asks for subtasks of task
            ' 0.
            If cboTask.SelectedValue = Nothing Then
                ll_TaskID = 0
            Else
                ll_TaskID = CLng(cboTask.SelectedValue)
            End If

            ' Only active subtasks are listed; the text is cleared beforehand so no stale subtask
            ' name stays shown.
            Dim ls_SQL As String = " SELECT stsID,stsName FROM SubTask " & _
                                    " WHERE tsID=" & ll_TaskID & _
                                    " AND stsIsActive = " & ClsValueParser.BooleanValue(True) & _
                                    " ORDER BY stsName"
            Dim dttable As DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            cboSubtask.DataSource = dttable
            cboSubtask.DisplayMember = "stsName"
            cboSubtask.ValueMember = "stsID"
            If cboSubtask.Items.Count > 0 Then
                cboSubtask.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
