''' <summary>
''' Edits the SQL Server connection settings held in the file at sl_INIPath. On load,
''' wp_ReadINISettings fills the four text boxes from the wf_ReadINI_* readers. Verify opens a test
''' connection built from whatever is currently typed. Save validates with wf_Isvalid, writes the
''' four values to the "SqlServer" section and exits the application. Import replaces the file at
''' sl_INIPath with a chosen .ini file and reloads the boxes, and Export copies the file to a chosen
''' folder under the same file name. Every handler catches exceptions and shows the message in a
''' message box.
''' </summary>
Public Class frmSqlSettings
    Implements IMaster
#Region "Windows Procedures"
    ''' <summary>
    ''' Checks all four boxes rather than stopping at the first gap, so every empty field gets its
    ''' error-provider message and every filled field has its message cleared. Trim makes
    ''' whitespace-only text count as empty. Each failing check calls Focus in turn, so focus ends
    ''' on the last empty box, for example the password box when both the server and password boxes
    ''' are empty.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True
            If Trim(txtServer.Text) = "" Then
                wf_Isvalid = False
                epSQLSettings.SetError(txtServer, "Please enter Server Name")
                txtServer.Focus()
            Else
                epSQLSettings.SetError(txtServer, "")
            End If

            If Trim(txtDBName.Text) = "" Then
                wf_Isvalid = False
                epSQLSettings.SetError(txtDBName, "Please enter Database Name")
                txtDBName.Focus()
            Else
                epSQLSettings.SetError(txtDBName, "")
            End If

            If Trim(txtUserID.Text) = "" Then
                wf_Isvalid = False
                epSQLSettings.SetError(txtUserID, "Please enter User ID")
                txtUserID.Focus()
            Else
                epSQLSettings.SetError(txtUserID, "")
            End If

            If Trim(txtPassword.Text) = "" Then
                wf_Isvalid = False
                epSQLSettings.SetError(txtPassword, "Please enter Password")
                txtPassword.Focus()
            Else
                epSQLSettings.SetError(txtPassword, "")
            End If

            ' Any failed check returns False here, before the closing assignment.
            If wf_Isvalid = False Then Exit Function

            wf_Isvalid = True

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

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region


#Region "Form Events"
    ''' <summary>
    ''' This runs however the form is closed, including through tsbClose_Click.
    ''' </summary>
    Private Sub frmSqlSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        go_ObjFrmAdmin = Nothing
    End Sub
#End Region

#Region "Local Declaration"
    ''' <summary>
    ''' Values are written only after validation passes. Only the password is passed through
    ''' ClsEncryptDecrypt.Encrypt, and the other three values are written exactly as typed. The
    ''' application then exits, because the message says the new settings apply only after a
    ''' restart.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                INIWrite(sl_INIPath, "SqlServer", "Server", txtServer.Text)
                INIWrite(sl_INIPath, "SqlServer", "DatabaseName", txtDBName.Text)
                INIWrite(sl_INIPath, "SqlServer", "UserID", txtUserID.Text)
                INIWrite(sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt(txtPassword.Text))

                MsgBox("INI Settings Saved!" & vbCrLf & "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "TimeTracker")
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsbImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbImport.Click
        Try
            wp_Import()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsbExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        Try
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmSqlSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wp_ReadINISettings()
    End Sub

    ''' <summary>
    ''' wf_CheckConnectivity fills l_StatusMsg with either "Connection Succeeded" or the exception
    ''' text, and this handler appends an OK or Not OK line and picks the icon to match. A bad
    ''' server name, for example, shows the SqlClient error text followed by "SQL Connection ... Not
    ''' OK". The cursor is reset after the Try block, so it also resets when an exception is caught.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Me.Cursor = Cursors.WaitCursor
        Dim l_Result As Boolean
        Dim l_StatusMsg As String = ""
        Try
            If wf_CheckConnectivity(l_StatusMsg) Then
                l_Result = True
                l_StatusMsg = l_StatusMsg & " SQL Connection ...  OK " & vbCrLf
            Else
                l_Result = False
                l_StatusMsg = l_StatusMsg & " SQL Connection ...   Not OK" & vbCrLf
            End If

            If l_Result Then
                MsgBox(l_StatusMsg, MsgBoxStyle.Information, "TimeTracker")
            Else
                MsgBox(l_StatusMsg, MsgBoxStyle.Critical, "TimeTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' The dialog opens at the current path, and its result is not checked. After a cancel,
    ''' SelectedPath still holds the preset text, so the box is rewritten with its own value.
    ''' </summary>
    Private Sub btnChangeDMSPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeDMSPath.Click
        Try
            Dim l_FolderDlg = New FolderBrowserDialog
            l_FolderDlg.SelectedPath = txtDMSPath.Text
            l_FolderDlg.ShowDialog()
            If Not l_FolderDlg.SelectedPath = "" Then
                txtDMSPath.Text = l_FolderDlg.SelectedPath.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Windows sub routines"
    ''' <summary>
    ''' Called on load and again after an import, so the boxes always reflect the file at
    ''' sl_INIPath.
    ''' </summary>
    Private Sub wp_ReadINISettings()
        Try
            txtServer.Text = wf_ReadINI_SQLServer()
            txtDBName.Text = wf_ReadINI_SQLDBName()
            txtUserID.Text = wf_ReadINI_SQLUserID()
            txtPassword.Text = wf_ReadINI_SQLPassword()

            If lg_Edition = 3 Then

            End If

            txtServer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Tests the values in the boxes rather than the saved file, so settings can be checked before
    ''' saving. The status text is returned through the ByRef statusmsg. The Finally block closes
    ''' and disposes the connection on both success and failure.
    ''' </summary>
    Private Function wf_CheckConnectivity(Optional ByRef statusmsg As String = "") As Boolean
        Dim sqlcon As New Data.SqlClient.SqlConnection
        wf_CheckConnectivity = False
        Try
            Dim l_Builder As New Data.SqlClient.SqlConnectionStringBuilder
            ' With PersistSecurityInfo False, the password is dropped from the connection's
            ' ConnectionString once it is open.
            l_Builder.PersistSecurityInfo = False
            l_Builder.UserID = txtUserID.Text
            l_Builder.Password = txtPassword.Text
            l_Builder.InitialCatalog = txtDBName.Text
            l_Builder.DataSource = txtServer.Text
            sqlcon.ConnectionString = l_Builder.ConnectionString
            sqlcon.Open()
            ' 0 is ConnectionState.Closed, so any state other than closed counts as success. A
            ' failed Open throws instead, which leaves the result False.
            wf_CheckConnectivity = (sqlcon.State <> 0)
            statusmsg = "Connection Succeeded"
        Catch ex As Exception
            statusmsg = ex.Message
        Finally ''''closes the connection
            sqlcon.Close()
            sqlcon.Dispose()
            sqlcon = Nothing
        End Try
    End Function


    ''' <summary>
    ''' CheckFileExists rejects names of missing files. FileName stays empty on cancel, so nothing
    ''' is copied. FileCopy overwrites the file at sl_INIPath, and the boxes are then reloaded from
    ''' it.
    ''' </summary>
    Private Sub wp_Import()
        Try
            Dim l_OpenFileDlg As New OpenFileDialog
            l_OpenFileDlg.Filter = "Galbetia INIFile (*.ini)|*.ini"
            l_OpenFileDlg.CheckFileExists = True

            l_OpenFileDlg.ShowDialog()

            If Not l_OpenFileDlg.FileName = "" Then
                FileCopy(l_OpenFileDlg.FileName, sl_INIPath)
                wp_ReadINISettings()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The target is the selected folder, a backslash, and the file name of sl_INIPath. For
    ''' example, folder D:\Backup and a settings file named app.ini give D:\Backup\app.ini. An empty
    ''' SelectedPath after a cancel skips the copy.
    ''' </summary>
    Private Sub wp_Export()
        Try
            Dim l_OpenFolderDlg As New FolderBrowserDialog
            l_OpenFolderDlg.ShowDialog()

            If Not l_OpenFolderDlg.SelectedPath = "" Then
                FileCopy(sl_INIPath, l_OpenFolderDlg.SelectedPath + "\" + System.IO.Path.GetFileName(sl_INIPath))
                MsgBox("File Exported Successfully at " & vbCrLf & l_OpenFolderDlg.SelectedPath + "\" + System.IO.Path.GetFileName(sl_INIPath), MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
