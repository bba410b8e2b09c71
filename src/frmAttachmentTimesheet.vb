' Attaches a user-chosen file to a timesheet. The user browses for a file, and Save checks that a
' path is present. It then copies the file into a folder named after the timesheet ID under the
' DMS root, and inserts a row recording the file name and notes. The caller must set TimesheetID
' before Save, because with an ID of zero or less Save does nothing and the form stays open.
' ws_FileFrom is filled in wp_Add and read later by the copy step, so the copy relies on wp_Add
' running first.
Partial Public Class frmAttachmentTimesheet
    Implements IMaster

    ''' <summary>
    ''' Timesheet ID: it is both the tmID column value and the name of the subfolder the file is
    ''' copied into.
    ''' </summary>
    Private wl_TmID As Long
    Private ws_FileFrom As String

#Region "Property"
    Public Property TimesheetID() As Long
        Get
            Return wl_TmID
        End Get
        Set(ByVal value As Long)
            wl_TmID = value
        End Set
    End Property

    ''' <summary>
    ''' The only check is that the file box is not blank. On failure it marks the box and moves
    ''' focus to the browse button. If an exception occurs, a message is shown and the function
    ''' returns its default of False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim lb_Return As Boolean

        Try
            lb_Return = True

            If Trim(txtFileName.Text) = "" Then
                lb_Return = False
                epAttTimesheet.SetError(txtFileName, "Please browse the file to attach")
                Me.btnOpenDialogBox.Focus()
            Else
                ' Clearing with an empty message removes an error marker left by an earlier failed
                ' attempt.
                epAttTimesheet.SetError(txtFileName, "")
            End If

            If lb_Return = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Function
        Finally

        End Try

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            Dim ls_FileName As String
            Dim ls_Notes As String
            Dim ls_sql As String

            If Trim(txtFileName.Text) = "" Then
                ws_FileFrom = ""
            Else
                ws_FileFrom = Trim(txtFileName.Text)

            End If

            ' Keeps only the last path segment, so "D:\Docs\a.pdf" becomes "a.pdf". The copy step
            ' derives its target name the same way, so the stored name matches the copied file.
            ls_FileName = System.IO.Path.GetFileName(txtFileName.Text)

            If Trim(txtNotes.Text) = "" Then
                ls_Notes = ""
            Else
                ' Doubling single quotes keeps the quoted SQL literal intact, so O'Hara is stored
                ' as O''Hara.
                ls_Notes = Trim(txtNotes.Text.Replace("'", "''"))
            End If

            ' The file is copied before the record is inserted; if the copy throws, the insert is
            ' skipped and the message is shown by the caller's Catch.
            wp_DMS()

            ls_sql = "INSERT INTO AttachmentTimesheet(tmID,atmFileName,atmNotes) " & _
                "VALUES(" & wl_TmID & ",'" & ls_FileName.Replace("'", "''") & "','" & ls_Notes & "')"

            clsDataStore.Access.InsertStatement(ls_sql)

        Catch ex As Exception
            ' Rethrowing lets btnSave_Click show the message and skip closing the form.
            Throw
        Finally
        End Try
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

#Region "Button"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                ' With an ID of zero or less, nothing is saved and no message appears.
                If wl_TmID > 0 Then
                    wp_Add()
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
        End Try

    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Using loFileDialog As New System.Windows.Forms.OpenFileDialog()
            loFileDialog.Filter = "All files(*.*)|*.*"
            ' A cancelled dialog leaves FileName empty, so the text box keeps its previous value.
            loFileDialog.ShowDialog()
            If loFileDialog.FileName <> "" Then
                Me.txtFileName.Text = loFileDialog.FileName.ToString()
            End If
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Restored after the Try block so the arrow cursor returns even when an error was
        ' reported.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub wp_DMS()
        Dim ls_DMSPath As String
        Try

            ls_DMSPath = BasCommon.DMSPath
            ' With a DMS root of "D:\Share" and ID 42, this gives
            ' "D:\Share\TimeTracker_DMS\Timesheet\42".
            ls_DMSPath = ls_DMSPath & "\TimeTracker_DMS\Timesheet\" & wl_TmID
            If wp_CheckDirectory(ls_DMSPath) = False Then
                wp_CreateDirectory(ls_DMSPath)
            End If

            If ls_DMSPath <> "" Then
                wp_CopyFlieClientToServer(ls_DMSPath)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the folder exists. On an exception it shows a message and returns
    ''' False, which leads wp_DMS to try creating the folder.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Dim lb_Return As Boolean

        Try

            If System.IO.Directory.Exists(FilePath) = False Then
                lb_Return = False
                Exit Function

            Else
                lb_Return = True
                Return lb_Return
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Function
        End Try

    End Function
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)
        Try
            Dim ls_FileName As String
            ls_FileName = System.IO.Path.GetFileName(txtFileName.Text)

            ' File.Copy without overwrite throws when the folder already holds a file of that
            ' name. Re-attaching the same file name therefore fails before the insert runs.
            System.IO.File.Copy(ws_FileFrom, FilePath & "\" & ls_FileName)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

    Private Function wf_GetDMSPath() As String
        Dim ls_Return As String = ""
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return ls_Return
    End Function

End Class
