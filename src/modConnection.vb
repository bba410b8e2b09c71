' Builds OLE DB connection strings for the TimeTracker database, wraps the INI settings they
' depend on, and runs queries against that database. lg_Edition selects the backend: some editions
' use a password-protected Jet .mdb under the folder in the INI "App/Path" key, others use SQL
' Server with values from the "SqlServer" section. Settings go through INIReadWrite on
' TimeTracker.ini beside the executable, and license keys go to a separate TimeTracker.License
' file. Most helpers catch their own exceptions and show a message box, so callers get a default
' value instead of an error. wf_Add, wf_Edit, wf_FillCombo and wf_GetValue each build a fresh
' connection from wf_connection on every call.
Imports System.IO
Imports System.Reflection
Imports System.Security.AccessControl
Imports System.Security
Imports System.Data.OleDb

Module modConnection
    ''' <summary>
    ''' Folder of the running assembly, fixed at module initialisation; both settings files below
    ''' are looked for here, so moving the executable moves them too.
    ''' </summary>
    Public sl_ApplicationPath As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
    Public sl_INIPath As String = sl_ApplicationPath & "\TimeTracker.ini"
    Public sl_LicensePath As String = sl_ApplicationPath & "\TimeTracker.License"

    Public Function wf_connection() As String

        ' Editions 1, 2, 4, 6 and 8 get a Jet file connection, 3 and 7 get SQL Server; any other
        ' value assigns no string.
        Select Case lg_Edition
            Case 1, 2, 4, 6, 8
                ' The data source is the INI app path plus \DB\TimeTracker.mdb, e.g. App/Path
                ' C:\TimeTracker gives C:\TimeTracker\DB\TimeTracker.mdb; wf_ReadINI may write
                ' that key on first use.
                wf_connection = "Provider=microsoft.jet.oledb.4.0;data source=" & wf_ReadINI() & "\DB\TimeTracker.mdb;JET OLEDB:Database Password=<DbPassword>;"
            Case 3, 7
                ' Every part is read from the INI on each call; the password is decrypted first,
                ' while a missing user, database or server key contributes the literal "<<Not
                ' Defined>>".
                wf_connection = "Persist Security Info=False;User ID=" & wf_ReadINI_SQLUserID() & ";password=" & wf_ReadINI_SQLPassword() & ";Initial Catalog=" & wf_ReadINI_SQLDBName() & ";Data Source=" & wf_ReadINI_SQLServer() & ""
        End Select
    End Function

    Public Function wf_Connection_Temp() As String
        ' Always the fixed temporary path, independent of the INI and of lg_Edition.
        wf_Connection_Temp = "Provider=microsoft.jet.oledb.4.0;data source=" & "C:\Temp\TimeTracker\TimeTracker.mdb" & ";JET OLEDB:Database Password=<DbPassword>;"
    End Function

    Public Function wf_SQL_Connection_Temp() As String
        ' Takes the server details from the text boxes of the default frmCreateDatabase instance,
        ' so it only reflects what has been typed into that form, not the INI.
        wf_SQL_Connection_Temp = "Persist Security Info=False;User ID=" & My.Forms.frmCreateDatabase.txtuserid.Text & ";password=" & My.Forms.frmCreateDatabase.txtpwd.Text & ";Initial Catalog=" & My.Forms.frmCreateDatabase.txtdbname.Text & ";Data Source=" & My.Forms.frmCreateDatabase.txtServer.Text & ""
    End Function

    Public Function wf_ReadINI() As String
        wf_ReadINI = ""
        Try
            ' "<<Not Defined>>" is the sentinel for a missing key; seeing it means the app path
            ' has never been stored.
            wf_ReadINI = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "<<Not Defined>>")
            If wf_ReadINI = "<<Not Defined>>" Then
                ' Seeds the key with the executable's folder so the database is looked for beside
                ' the program on first run.
                INIReadWrite.INIWrite(sl_INIPath, "App", "Path", sl_ApplicationPath)
            End If
            ' Reads again so the result is what the file now holds rather than the sentinel.
            wf_ReadINI = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "<<Not Defined>>")
        Catch ex As Exception
            ' On failure the function returns the "" set at its start.
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadIni_BackupPath()
        wf_ReadIni_BackupPath = ""
        Try
            ' A missing key comes back as the literal "<<Not Defined>>", so callers must test for
            ' it themselves.
            wf_ReadIni_BackupPath = INIReadWrite.INIRead(sl_INIPath, "Backup", "Path", "<<Not Defined>>")
            wf_ReadIni_BackupPath = wf_ReadIni_BackupPath
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_DBPath() As String
        wf_ReadINI_DBPath = ""
        Try
            ' Same key as wf_ReadINI but without seeding it, so a missing entry returns the
            ' sentinel.
            wf_ReadINI_DBPath = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "<<Not Defined>>")
            wf_ReadINI_DBPath = wf_ReadINI_DBPath
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Sub wf_WriteINI_BackupPath(ByVal BackupPath As String)
        Try
            INIReadWrite.INIWrite(sl_INIPath, "Backup", "Path", BackupPath)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Sub

    Public Sub wf_DeleteINI_BackupPath()
        ' No Try block here, so any exception from INIDelete reaches the caller.
        INIReadWrite.INIDelete(sl_INIPath, "Backup", "Path")
    End Sub

    Public Function wf_ReadIni_LicenseKey(ByVal keyCode As String)
        Dim v_KeyValue As String = ""
        Try
            ' Reads from TimeTracker.License, not TimeTracker.ini; a missing key yields "".
            v_KeyValue = INIReadWrite.INIRead(sl_LicensePath, "License", keyCode, "")
            wf_ReadIni_LicenseKey = v_KeyValue
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_FTP_Enable()
        Dim FTPEnable As String
        wf_ReadINI_FTP_Enable = ""
        FTPEnable = String.Empty
        Try
            FTPEnable = INIReadWrite.INIRead(sl_INIPath, "FTP", "Enable", "<<Not Defined>>")
            If FTPEnable = "<<Not Defined>>" Then
                ' The Boolean is converted to the String parameter, so the key is written as
                ' "False" and then read back.
                Call wf_WriteINI_FTP_Enable(False)
                FTPEnable = INIReadWrite.INIRead(sl_INIPath, "FTP", "Enable", "<<Not Defined>>")
            End If
            wf_ReadINI_FTP_Enable = FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_WriteINI_FTP_Enable(ByVal Enable As String)
        wf_WriteINI_FTP_Enable = ""
        Try
            INIReadWrite.INIWrite(sl_INIPath, "FTP", "Enable", Enable)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_FTP_UserID()
        Dim SQLUID As String
        wf_ReadINI_FTP_UserID = ""
        SQLUID = String.Empty
        Try
            SQLUID = INIReadWrite.INIRead(sl_INIPath, "FTP", "FTP_UserID", "<<Not Defined>>")
            wf_ReadINI_FTP_UserID = SQLUID
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_WriteINI_FTP_UserID(ByVal FTPUserID As String)
        wf_WriteINI_FTP_UserID = ""
        Try
            INIReadWrite.INIWrite(sl_INIPath, "FTP", "FTP_UserID", FTPUserID)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_FTP_Password()
        Dim SQLPWD As String
        wf_ReadINI_FTP_Password = ""
        SQLPWD = String.Empty
        Try
            SQLPWD = INIReadWrite.INIRead(sl_INIPath, "FTP", "FTP_Password", "")
            If SQLPWD <> "" Then
                ' Only non-empty values are decrypted, so a missing password stays "".
                SQLPWD = ClsEncryptDecrypt.Decrypt(SQLPWD)
            End If
            wf_ReadINI_FTP_Password = SQLPWD
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_WriteINI_FTP_Password(ByVal Password As String)
        wf_WriteINI_FTP_Password = ""
        Try
            ' The value is stored exactly as passed; the reader runs ClsEncryptDecrypt.Decrypt on
            ' whatever is stored.
            INIReadWrite.INIWrite(sl_INIPath, "FTP", "FTP_Password", Password)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Function

    Public Function wf_ReadINI_FTP_UploadPath()
        Dim UploadPath As String
        wf_ReadINI_FTP_UploadPath = ""
        UploadPath = String.Empty
        Try
            ' The upload path lives under the key FTP_URL; missing gives "<<Not Defined>>".
            UploadPath = INIReadWrite.INIRead(sl_INIPath, "FTP", "FTP_URL", "<<Not Defined>>")
            wf_ReadINI_FTP_UploadPath = UploadPath
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_WriteINI_FTP_UploadPath(ByVal FTPUploadPath As String)
        wf_WriteINI_FTP_UploadPath = ""
        Try
            INIReadWrite.INIWrite(sl_INIPath, "FTP", "FTP_URL", FTPUploadPath)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_FTP_DownloadPath()
        Dim SQLPWD As String
        wf_ReadINI_FTP_DownloadPath = ""
        SQLPWD = String.Empty
        Try
            ' Missing key returns the "<<Not Defined>>" sentinel unchanged.
            SQLPWD = INIReadWrite.INIRead(sl_INIPath, "FTP", "FTP_DownloadPath", "<<Not Defined>>")
            wf_ReadINI_FTP_DownloadPath = SQLPWD
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_WriteINI_FTP_DownloadPath(ByVal FTPDownloadPath As String)
        wf_WriteINI_FTP_DownloadPath = ""
        Try
            INIReadWrite.INIWrite(sl_INIPath, "FTP", "FTP_DownloadPath", FTPDownloadPath)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadIni_DMSPath()
        Dim v_KeyValue As String = ""
        Try
            ' A missing DMS path is returned as "<<Not Defined>>".
            v_KeyValue = INIReadWrite.INIRead(sl_INIPath, "DMS", "Path", "<<Not Defined>>")
            If v_KeyValue <> "" And v_KeyValue <> "<<Not Defined>>" Then
                v_KeyValue = v_KeyValue
            End If
            wf_ReadIni_DMSPath = v_KeyValue
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Sub wf_WriteINI_DMSPath(ByVal BackupPath As String)
        Try
            INIReadWrite.INIWrite(sl_INIPath, "DMS", "Path", BackupPath)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Sub

    Public Function wf_ReadINI_SQLUserID() As String
        Dim SQLUID As String = ""
        Try
            ' A missing user ID is returned as the sentinel and ends up in the SQL Server
            ' connection string.
            SQLUID = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "UserID", "<<Not Defined>>")
            If SQLUID <> "" And SQLUID <> "<<Not Defined>>" Then
                SQLUID = SQLUID
            End If
            wf_ReadINI_SQLUserID = SQLUID
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_SQLPassword() As String
        Dim SQLPWD As String = ""
        Try
            ' Default is "" rather than the sentinel, so a missing password means an empty one and
            ' skips decryption.
            SQLPWD = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Password", "")
            If SQLPWD <> "" Then
                SQLPWD = ClsEncryptDecrypt.Decrypt(SQLPWD)
            End If
            wf_ReadINI_SQLPassword = SQLPWD
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_SQLDBName() As String
        Dim SQLDBName As String = ""
        Try
            ' Missing database name comes back as "<<Not Defined>>".
            SQLDBName = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "DatabaseName", "<<Not Defined>>")
            If SQLDBName <> "" And SQLDBName <> "<<Not Defined>>" Then
                SQLDBName = SQLDBName
            End If
            wf_ReadINI_SQLDBName = SQLDBName
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Function wf_ReadINI_SQLServer() As String
        Dim SQLServer As String = ""
        Try
            ' Missing server name comes back as "<<Not Defined>>".
            SQLServer = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Server", "<<Not Defined>>")
            If SQLServer <> "" And SQLServer <> "<<Not Defined>>" Then
                SQLServer = SQLServer
            End If
            wf_ReadINI_SQLServer = SQLServer
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function

    Public Sub wf_WriteINI_LicenseKey(ByVal keyCode As String, ByVal KeyValue As String)
        Try
            ' License values go to TimeTracker.License under the "License" section, keyed by
            ' keyCode.
            INIReadWrite.INIWrite(sl_LicensePath, "License", keyCode, KeyValue)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Works by side effect: steps the combo's selection through its items until SelectedValue
    ''' equals id, leaving that item selected, or the last item if none matches; the returned string
    ''' is always "".
    ''' </summary>
    Public Function wf_return_paratype(ByVal id As Long, ByVal combo As Windows.Forms.ComboBox) As String
        wf_return_paratype = ""
        Dim counter, i As Long
        counter = 0
        ' For an empty combo i is -1 and the loop never runs, leaving the selection untouched.
        i = combo.Items.Count - 1
        For counter = 0 To i
            ' Each assignment moves the visible selection, so the combo's selection-change
            ' handlers fire for every item passed.
            combo.SelectedIndex = counter
            ' Relies on ValueMember being set (as wf_FillCombo does); otherwise SelectedValue has
            ' nothing to compare against.
            If id = combo.SelectedValue Then
                Exit For
            End If
        Next
    End Function

    Public Sub wf_Add(ByVal Query As String, ByRef ID As Long)
        Try
            ' The Using blocks dispose the command and connection even when a query throws.
            Using DBConnection As New OleDbConnection(wf_connection)
                Using DBCommand As New OleDbCommand(Query, DBConnection)

                    DBConnection.Open()
                    DBCommand.ExecuteNonQuery()
                    ' @@IDENTITY is scoped to the connection, so it must run on this same open
                    ' connection right after the insert, before closing.
                    DBCommand.CommandText = "SELECT @@IDENTITY"
                    ' The new key is returned through the ByRef ID; if anything throws, ID keeps
                    ' the caller's value.
                    ID = DBCommand.ExecuteScalar()
                    DBConnection.Close()
                    DBCommand.Dispose()
                    DBConnection.Dispose()
                    Query = Nothing
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try

    End Sub

    Public Sub wf_Edit(ByVal Query As String)
        Try
            ' Runs one non-query statement on its own short-lived connection; no result or row
            ' count is returned.
            Using DBConnection As New OleDbConnection(wf_connection)
                Using DBCommand As New OleDbCommand(Query, DBConnection)

                    DBConnection.Open()
                    DBCommand.ExecuteNonQuery()
                    DBConnection.Close()
                    DBCommand.Dispose()
                    DBConnection.Dispose()
                    Query = Nothing
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Sub

    Public Sub wf_FillCombo(ByVal Query As String, ByVal Combo As Windows.Forms.ComboBox, ByVal DisplayMember As String, ByVal ValueMember As String)
        Try
            Dim DBConnection As New OleDbConnection(wf_connection)
            Dim DBAdapter As New OleDbDataAdapter(Query, DBConnection)
            Dim DBDataSet As New DataSet

            ' Fill opens and closes the connection itself, which is why no explicit Open is needed
            ' here.
            DBAdapter.Fill(DBDataSet)

            ' Binds the first result table; the display and value columns must be names present in
            ' the query's result.
            Combo.DataSource = DBDataSet.Tables(0)
            Combo.DisplayMember = DisplayMember
            Combo.ValueMember = ValueMember

            DBAdapter.Dispose()
            DBConnection.Dispose()
            DBDataSet.Dispose()
            Query = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Sub

    Public Function wf_GetValue(ByVal Query As String) As Double
        Try
            Using DBConnection As New OleDbConnection(wf_connection)
                Using DBCommand As New OleDbCommand(Query, DBConnection)
                    DBConnection.Open()
                    ' ExecuteScalar gives the first column of the first row, converted to Double;
                    ' on any exception the function returns 0.
                    wf_GetValue = DBCommand.ExecuteScalar
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
    End Function


End Module
