' Lets a user view, edit and test the attachment storage path held in the SystemSettingsChild row
' with sspID 2. On load, wp_Fill reads that value into objCB and binds it to the property grid,
' which edits objCB directly. Save passes DMS_Path to wp_Edit, which writes it back and copies it
' to BasCommon.DMSPath. Verify checks that a TimeTracker_DMS folder exists under the path, then
' runs a write, read and delete round trip on a test file through wp_RightsVerify. Every step
' reads the current objCB.DMS_Path, so unsaved grid edits are what gets verified.
Imports System.Windows.Forms
Imports System.Data.SqlClient


Public Class frmDMSControlPanel

    Implements IMaster

    Private ws_DMSPath As String
    ''' <summary>
    ''' The grid edits this instance, and fill, save and verify all read or write its DMS_Path.
    ''' </summary>
    Private objCB As New clsDMS

#Region "IMaster.Function"

    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements Global.TimeTracker.IMaster.wp_Add
    End Sub

    Public Sub wp_Clear() Implements Global.TimeTracker.IMaster.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements Global.TimeTracker.IMaster.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements Global.TimeTracker.IMaster.wp_Edit
        Try

            Dim _wsDMSPath As String = objCB.DMS_Path
            Dim _wsSQLUpdate As String

            ' Single quotes are doubled so the path stays inside the SQL literal; D:\Team's Files
            ' becomes sscText1 = 'D:\Team''s Files' WHERE sspID = 2.
            _wsSQLUpdate = "UPDATE SystemSettingsChild SET sscText1 = '" & Replace(_wsDMSPath, "'", "''") & "' WHERE sspID = " & 2

            clsDataStore.Access.UpdateStatement(_wsSQLUpdate)

            MsgBox("Attachment settings saved!", MsgBoxStyle.Information, "TimeTracker")
            ' Set only after the update succeeds, since any failure above jumps to the Catch and
            ' leaves the in-memory path unchanged.
            BasCommon.DMSPath = _wsDMSPath
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Fill() Implements Global.TimeTracker.IMaster.wp_Fill
        Try
            Dim _wsSQLStatement As String
            _wsSQLStatement = "SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & 2
            ' IIf evaluates both branches, so the query runs twice; a database NULL becomes an
            ' empty path.
            ws_DMSPath = IIf(IsDBNull(TimeTracker.clsDataStore.Access.GetSingleValue(_wsSQLStatement)) = True, "", TimeTracker.clsDataStore.Access.GetSingleValue(_wsSQLStatement))

            objCB.DMS_Path = ws_DMSPath
            pgDMSSettings.SelectedObject = objCB
            ObjectForm.gs_Dialog = "DMS"

        Catch ex As Exception
            ' After a failed load, the Save button can no longer reach wp_Edit.
            btnSave.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements Global.TimeTracker.IMaster.wp_Retrieve
    End Sub

#End Region

    Private Sub frmDMSControlPanel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' wp_Fill handles its own errors, so the grid is shown even when loading fails.
            wp_Fill()
            pgDMSSettings.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsbVerify_Click(sender As System.Object, e As System.EventArgs) Handles tsbVerify.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Verify()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Placed after the Try because the Catch swallows errors, so the arrow cursor returns
        ' whether or not verification fails.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_MkNotePadFile()
        Dim sr As IO.StreamWriter
        Dim ls_DMSPath As String

        Dim ls_File As String
        ls_DMSPath = objCB.DMS_Path
        ' A DMS_Path of D:\Share gives D:\Share\TimeTracker_DMS\DMSTemp\TT.txt, the same path the
        ' read and delete steps build.
        ls_File = ls_DMSPath & "\TimeTracker_DMS\DMSTemp\TT.txt"
        Try
            If ls_File = "" Then
                Exit Sub
            Else
                ' The True argument appends, so the line goes after any text already in the file.
                sr = New IO.StreamWriter(ls_File, True)
                sr.WriteLine("TimeTracker DMS")
                sr.Close()
            End If
        Catch ex As Exception
            ' Rethrown so that wp_RightsVerify sees a write failure.
            Throw
        End Try
    End Sub


    Private Sub wp_VerifyNotepadContent()
        Dim re As IO.StreamReader
        Dim ls_read As String
        Dim ls_file As String = ""
        Dim ls_DMSPath As String
        Try
            ls_DMSPath = objCB.DMS_Path
            ls_file = ls_DMSPath & "\TimeTracker_DMS\DMSTemp\TT.txt"
            re = IO.File.OpenText(ls_file)
            ls_read = re.ReadLine()
            ' Only the first line is compared, and a mismatch is reported but not thrown, so the
            ' caller still goes on to delete the file and folder.
            If ls_read = "TimeTracker DMS" Then
                re.Dispose()
            Else
                re.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, "TimeTracker")
            End If
        Catch ex As Exception
            ' Read errors are shown here and not passed on.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            re = Nothing
        End Try
    End Sub

    Private Sub wp_Verify()
        Dim ls_ErrorDescription As String = ""
        Dim bFlag As Boolean

        Try

            'DMS Path - Verifying if Exists
            If IO.Directory.Exists(objCB.DMS_Path & "\TimeTracker_DMS") Then
                ' wp_RightsVerify rethrows a failure to write the test file, so "OK" below means
                ' the folder exists and the test file could be written.
                wp_RightsVerify()
                bFlag = True
                ls_ErrorDescription = ls_ErrorDescription & " DMS Path ...  OK " & vbCrLf
            Else
                ' A missing TimeTracker_DMS folder skips the write test and is reported with a
                ' Critical icon.
                bFlag = False
                ls_ErrorDescription = ls_ErrorDescription & " DMS Path ...   Not OK" & vbCrLf
            End If


            'If everything is ok
            If bFlag = True Then
                MsgBox(ls_ErrorDescription, MsgBoxStyle.Information, "TimeTracker")
            Else
                MsgBox(ls_ErrorDescription, MsgBoxStyle.Critical, "TimeTracker")
            End If
        Catch ex As Exception
            ' A failure rethrown from wp_RightsVerify lands here, so only its message is shown and
            ' the OK or Not OK summary is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' The file must be deleted before its directory. A failure to write the test file removes the
    ''' test folder and goes to the caller; the other steps catch their own errors.
    ''' </summary>
    Private Sub wp_RightsVerify()
        Try

            wp_CreateDirectory(objCB.DMS_Path)
            wp_MkNotePadFile()
            wp_VerifyNotepadContent()
            wp_DelNotePadFile()
            wp_DeleteDirectory(objCB.DMS_Path)

        Catch ex As Exception
            wp_DeleteDirectory(objCB.DMS_Path)
            Throw
        End Try
    End Sub

    Private Sub wp_DelNotePadFile()
        Dim ls_DMSPath As String
        Try
            ls_DMSPath = objCB.DMS_Path
            Dim ls_FilePath As String = ls_DMSPath & "\TimeTracker_DMS\DMSTemp\TT.txt"
            ' An error here is only reported, so the folder removal that follows in
            ' wp_RightsVerify still runs.
            IO.File.Delete(ls_FilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
