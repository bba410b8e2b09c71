Imports SpinsoKey

Module BasCommon

    ''' <summary>
    ''' Holds the form picked by gp_SetMdiEdition, so it stays Nothing until that routine has
    ''' run.
    ''' </summary>
    Public ow_Main As Form                          ' Form Main
    '===============================================================================================
    '   Common Application Variables
    '===============================================================================================
    Public Const clg_DataVersion = 102              ' Current Version number of the data
    Public Const clg_DataVersion_Last = 101         ' Last Data Version number

    Public Const gcs_ApplicationTitle = "TimeTracker"
    Public gs_ApplicationName As String = gcs_ApplicationTitle

    Public gs_MajorVer As String
    Public gs_MinorVer As String
    Public gs_BuildVer As String


    '===============================================================================================
    '   Admin Common Options
    '===============================================================================================

    Public go_ObjFrmAdmin

    '----------------------------------
    'License Date Limit for Lock
    '----------------------------------
    Public Const cgdt_LockDate = "2015/12/31"

    '----------------------------------
    'Backup And DMS Common Options
    '----------------------------------
    Public gb_DMSEnable As Boolean
    Public gb_FTPEnable As Boolean
    Public gb_BackupEnable As Boolean
    Public gb_LinkEnable As Boolean


    Public gs_FTPURL As String
    Public gs_FTPUserID As String
    Public gs_FTPPassword As String
    Public gs_BackupPath As String
    Public gs_DMSPath As String
    ' The temporary folder of viewed DMS files: a full path with the system's separators, so that Directory, File and Process.Start calls name one folder (Mono).
    Public ReadOnly gs_TempDMSFolder As String = IO.Path.GetFullPath("C:\Temp\TimeTracker_DMS".Replace("\"c, IO.Path.DirectorySeparatorChar))


    '===============================================================================================
    '   License And representative Variables
    '===============================================================================================
    Private ws_ProductName As String
    Private ws_Version As String
    Private ws_EditionName As String
    Private ws_LicenseTypeName As String

    '===============================================================================================
    '   License New
    '===============================================================================================
    Public og_License As SpinsoKey.License


    ''' <summary>
    ''' Set Application Mdi Edition
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub gp_SetMdiEdition()
        Try

            ' Editions 3, 4 and 8 share the enterprise window. Edition 6 has its own, and 7
            ' and every other value fall back to frmMain.
            Select Case lg_Edition
                Case 6
                    ' My.Forms hands back the project's default instance, so repeated calls
                    ' reuse one form rather than creating a new one.
                    ow_Main = My.Forms.frmmainMyEdition
                Case 7
                    ow_Main = My.Forms.frmMain
                Case 3, 4, 8
                    ow_Main = My.Forms.frmMainEnterprise
                Case Else
                    ow_Main = My.Forms.frmMain
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gcs_ApplicationTitle)
        End Try
    End Sub

    ''' <summary>
    ''' INI and Admin Settings depends on the Edition
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub gp_EditionINISettings()
        ' Only editions 1, 2, 3, 4, 6, 7 and 8 assign a form. Edition 5 and anything outside 1
        ' to 8 leave go_ObjFrmAdmin as it was, which is Nothing if it was never set.
        Select Case lg_Edition
            Case 1 To 8
                Select Case lg_Edition
                    ' Editions 4 and 8 use the enterprise main window but still get the INI
                    ' settings screen.
                    Case 1, 2, 4, 6, 8
                        go_ObjFrmAdmin = New frmINISettings
                    Case 3, 7
                        go_ObjFrmAdmin = New frmSqlSettings
                End Select

        End Select
    End Sub


    ''' <summary>
    ''' Verifies if the string has special char
    ''' </summary>
    ''' <param name="Value1"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_HasSpecialChr(ByVal Value1 As String) As Boolean
        ' Single quotes, double quotes and square brackets count as special. If none is found
        ' the function ends without a Return and yields False.
        If InStr(Value1, "'") > 0 Then
            Return True
        ElseIf InStr(Value1, Chr(34)) > 0 Then
            Return True
        ElseIf InStr(Value1, Chr(91)) > 0 Then
            Return True
        ElseIf InStr(Value1, Chr(93)) > 0 Then
            Return True
        Else

        End If
    End Function

    ''' <summary>
    ''' Replace single quotes with spaces
    ''' </summary>
    ''' <param name="Value1"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_ReplaceSpecialChr(ByVal Value1 As String) As String
        ' Only single quotes are replaced, and each becomes one space so the length is kept.
        ' For example, "O'Brien" becomes "O Brien". Value1 must not be Nothing, since calling
        ' Replace on Nothing throws.
        Dim l_synce_string

        l_synce_string = ""

        l_synce_string = Value1
        l_synce_string = l_synce_string.Replace("'", " ")

        Return l_synce_string
    End Function

#Region "Base - Backup"
    ''' <summary>
    ''' These properties wrap the public gb_ and gs_ fields, so reads and writes through either
    ''' route share the same storage.
    ''' </summary>
    Public Property DMSEnable() As Boolean
        Get
            Return gb_DMSEnable
        End Get
        Set(ByVal value As Boolean)
            gb_DMSEnable = value
        End Set
    End Property

    Public Property DMSPath() As String
        Get
            Return gs_DMSPath
        End Get
        Set(ByVal value As String)
            gs_DMSPath = value
        End Set
    End Property

    Public Property FTPEnable() As Boolean
        Get
            Return gb_FTPEnable
        End Get
        Set(ByVal value As Boolean)
            gb_FTPEnable = value
        End Set
    End Property

    Public Property FTPURL() As String
        Get
            Return gs_FTPURL
        End Get
        Set(ByVal value As String)
            gs_FTPURL = value
        End Set
    End Property

    Public Property FTPUserID() As String
        Get
            Return gs_FTPUserID
        End Get
        Set(ByVal value As String)
            gs_FTPUserID = value
        End Set
    End Property

    Public Property FTPPassword() As String
        Get
            Return gs_FTPPassword
        End Get
        Set(ByVal value As String)
            gs_FTPPassword = value
        End Set
    End Property

    Public Property BackupEnable() As Boolean
        Get
            Return gb_BackupEnable
        End Get
        Set(ByVal value As Boolean)
            gb_BackupEnable = value
        End Set
    End Property

    Public Property BackupPath() As String
        Get
            Return gs_BackupPath
        End Get
        Set(ByVal value As String)
            gs_BackupPath = value
        End Set
    End Property

    Public Property LinkEnable() As Boolean
        Get
            Return gb_LinkEnable
        End Get
        Set(ByVal value As Boolean)
            gb_LinkEnable = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Set the License Object and Application Object depends on the License Key
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub gp_SetLicenseObject()
        Dim ls_DBServer As String = ""
        Dim ls_DBUserID As String
        Dim ls_DBPassword As String
        Dim ls_DBPath As String
        Dim ls_DBName As String
        Dim LDBType As SpinsoKey.License.edbtype

        ls_DBUserID = ""
        ls_DBPassword = ""
        ls_DBPath = ""
        ls_DBName = ""

        ' "<<Not Defined>>" selects the Access file. Any other value is taken as a SQL Server
        ' database name and passed to the licence in the path argument.
        Select Case wf_ReadINI_SQLDBName()
            Case "<<Not Defined>>"
                ls_DBServer = ""
                ls_DBUserID = ""
                ls_DBPassword = ""
                ' For example, a DBPath of C:\Data gives C:\Data\db\TimeTracker.mdb.
                ls_DBPath = wf_ReadINI_DBPath() & "\db\TimeTracker.mdb"
                ' Type 1 is used with the Access file and type 2 with SQL Server.
                LDBType = 1
            Case Else
                ls_DBServer = wf_ReadINI_SQLServer()
                ls_DBUserID = wf_ReadINI_SQLUserID()
                ls_DBPassword = wf_ReadINI_SQLPassword()
                ls_DBPath = wf_ReadINI_SQLDBName()
                LDBType = 2
        End Select

        og_License = New SpinsoKey.License(ls_DBServer, ls_DBPath, ls_DBUserID, ls_DBPassword, LDBType, "LICENSE_KEY_PLACEHOLDER")
        ' LoadValues must run before LicenseType is read below.
        og_License.LoadValues()

        ' An empty licence type maps to 0. An unknown name only shows a message and leaves
        ' lg_LicenseType unchanged.
        Select Case og_License.LicenseType
            Case ""
                lg_LicenseType = 0
            Case "Trial"
                lg_LicenseType = 1
            Case "Subscribe"
                lg_LicenseType = 2
            Case "Online"
                lg_LicenseType = 3
            Case "Buy"
                lg_LicenseType = 4
            Case "Dealer Copy"
                lg_LicenseType = 5
            Case Else
                MsgBox("Unhandled License Type", MsgBoxStyle.Critical, "TimeTracker : gp_SetLicenseObject")
        End Select

    End Sub


#Region "License Property"

    Public Property Product_Name() As String
        Get
            Return ws_ProductName
        End Get
        Set(ByVal value As String)
            ws_ProductName = value
        End Set
    End Property

    Public Property Product_Version() As String

        Get
            Return ws_Version
        End Get
        Set(ByVal value As String)
            ws_Version = value
        End Set
    End Property

    Public Property Product_Edition() As String
        Get
            Return ws_EditionName
        End Get
        Set(ByVal value As String)
            ws_EditionName = value
        End Set
    End Property

    Public Property Product_LicenseType() As String
        Get
            Return ws_LicenseTypeName
        End Get
        Set(ByVal value As String)
            ws_LicenseTypeName = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Counts the number of record from transaction tables (Expense, Timesheet)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function wf_IsFreeTrialExpired() As Boolean
        Dim ls_SQL As String
        Dim ll_Count As Long

        Try
            ' COUNT on a column skips rows where that column is null.
            ls_SQL = "SELECT COUNT(tmDate) FROM Timesheet"
            ll_Count = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' Reaching gl_DataLock counts as expired, not just going past it. The Expense
            ' table is only queried when Timesheet is still under the limit.
            If ll_Count >= gl_DataLock Then
                Return True
            End If


            ls_SQL = "SELECT COUNT(expID) FROM Expense"
            ll_Count = clsDataStore.Access.GetSingleValue(ls_SQL)
            If ll_Count >= gl_DataLock Then
                Return True
            End If

            Return False
        Catch ex As Exception
            ' After the message the function falls through and returns False, so a failed
            ' count does not lock the trial.
            MsgBox(ex.Message, MsgBoxStyle.Critical, gcs_ApplicationTitle)
        End Try

    End Function

#Region "Base - Directory and Restore"
    ''' <summary>
    ''' Creates the folder and any missing parent folders; an existing folder stays as it is.
    ''' Errors go to the caller.
    ''' </summary>
    Public Sub wp_CreateDirectory(ByVal FilePath As String)
        IO.Directory.CreateDirectory(FilePath)
    End Sub

    ''' <summary>
    ''' Data restore: puts the database files of a backup file (.bup, written by the main window's
    ''' wp_BackUp from the DB folder) back into the DB folder. The backup is first unpacked into the
    ''' folder wf_Connection_Temp opens, and only one whose DataVersion is clg_DataVersion is
    ''' restored. Errors go to the menu handler that called it.
    ''' </summary>
    Public Sub wp_Restore()
        ' The separators are the system's, so that Exists, Delete and CreateDirectory name the same folder (Mono).
        Dim ls_TempFolder As String = "C:\Temp\TimeTracker".Replace("\"c, IO.Path.DirectorySeparatorChar)
        Dim odt_Check As New DataTable
        Dim ofDialog As New OpenFileDialog
        ofDialog.RestoreDirectory = True
        ofDialog.InitialDirectory = BackupPath
        ofDialog.Filter = "Galbetia Bup Files(*.bup)|*.bup"
        ofDialog.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, and nothing is restored.
        If ofDialog.FileName = "" Then Exit Sub

        Dim objZip As New KellermanSoftware.SharpZipWrapper.ZipHelper
        Try
            If IO.Directory.Exists(ls_TempFolder) Then IO.Directory.Delete(ls_TempFolder, True)
            IO.Directory.CreateDirectory(ls_TempFolder)
            objZip.ExtractFilesFromZip(ofDialog.FileName, ls_TempFolder, "")

            clsDataStore.Access.FillStatement_Temp("SELECT MAX(davID) AS MAXDavID FROM DataVersion", odt_Check)
            If odt_Check.Rows.Count = 0 OrElse IsDBNull(odt_Check.Rows(0)("MAXDavID")) OrElse odt_Check.Rows(0)("MAXDavID") <> clg_DataVersion Then
                MsgBox("The backup file does not hold data version " & clg_DataVersion & "." & vbNewLine & "Nothing was restored.", MsgBoxStyle.Critical, gcs_ApplicationTitle)
                Exit Sub
            End If

            objZip.ExtractFilesFromZip(ofDialog.FileName, modConnection.wf_ReadINI_DBPath() & "\DB", "")
            MsgBox("Data restoration successful. ", MsgBoxStyle.Information, "Restoration Successful")
        Finally
            If IO.Directory.Exists(ls_TempFolder) Then IO.Directory.Delete(ls_TempFolder, True)
        End Try
    End Sub
#End Region
End Module
