' A dialog that lets the user pick a file and add notes, then appends one row describing that file
' to a DataTable the caller hands in through FTPDetail. Save validates first, then adds a row when
' StaticID is 0 or calls the edit routine otherwise, and closes the form. The file size reaches
' the row through the shared field wd_Size, so wf_GetFileSize has to run before wp_Add reads it.
' FTPDetail must be assigned before an add, because the new row is built from that table's schema.
Imports System.IO
Imports System.Math

Public Class frmFTPTimesheetDetail
    Implements IMaster

    ''' <summary>
    ''' Last computed size in kilobytes, written by wf_GetFileSize and read by wp_Add.
    ''' </summary>
    Dim wd_Size As Double
    ''' <summary>
    ''' Zero selects the add path in Save; any other value selects the edit path.
    ''' </summary>
    Dim wl_StaticID As Long
    ''' <summary>
    ''' The property stores and returns this same reference, so rows added here are visible to the
    ''' caller once the dialog closes.
    ''' </summary>
    Dim odt_FTPDetail As DataTable

#Region "Public Property"

    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property

    Public Property FTPDetail() As DataTable
        Get
            Return odt_FTPDetail
        End Get
        Set(ByVal Value As DataTable)
            odt_FTPDetail = Value
        End Set
    End Property

#End Region

#Region "IMaster"

    ''' <summary>
    ''' Only the file path is required. A blank or whitespace-only path sets an error on the text
    ''' box and moves focus to the browse button; otherwise any earlier error is cleared. If an
    ''' exception occurs, the function returns False, the Boolean default.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim ll_return As Boolean
        Try

            ll_return = True
            If Trim(txtFileName.Text) = "" Then
                ll_return = False
                epTaskFTP.SetError(txtFileName, "Please browse the file")
                btnOpenDialogBox.Focus()
            Else
                epTaskFTP.SetError(txtFileName, "")
            End If
            If ll_return = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Function
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        '-- local variables --
        Dim lo_row As DataRow
        Dim ls_FileName As String

        '--new datarow
        lo_row = odt_FTPDetail.NewRow
        Try

            ' Keeps only the last path segment, so C:\data\log.txt gives log.txt.
            ls_FileName = Path.GetFileName(txtFileName.Text)
            ' Must run before the size column is set, because the size arrives through wd_Size
            ' rather than through the return value.
            wf_GetFileSize(txtFileName.Text)

            ' Values are stored trimmed, and blank input is stored as an empty string.
            If Trim(txtFileName.Text) = "" Then
                lo_row("ftmdFilePath") = ""
            Else
                lo_row("ftmdFilePath") = Trim(txtFileName.Text)
            End If

            If Trim(ls_FileName) = "" Then
                lo_row("ftmdFileName") = ""
            Else
                lo_row("ftmdFileName") = ls_FileName
            End If

            If Trim(txtNotes.Text) = "" Then
                lo_row("ftmdNotes") = ""
            Else
                lo_row("ftmdNotes") = Trim(txtNotes.Text)
            End If


            lo_row("ftmdFilesize") = wd_Size

            ' The row joins the table only here, so nothing is added if any earlier step throws.
            odt_FTPDetail.Rows.Add(lo_row)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            lo_row = Nothing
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

#Region "Event"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                ' Closes only after validation passes; a failed check leaves the dialog open with
                ' the error shown.
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ofd_FuudOpenFileBrowse As System.Windows.Forms.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
            ofd_FuudOpenFileBrowse.Filter = "All files(*.*)|*.*"
            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, so the
            ' text box keeps its previous value.
            ofd_FuudOpenFileBrowse.ShowDialog()

            If ofd_FuudOpenFileBrowse.FileName <> "" Then
                txtFileName.Text = ofd_FuudOpenFileBrowse.FileName.ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' Sits after the Try because the Catch does not leave the method, so the cursor is
        ' restored whether or not the dialog threw.
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Method"
    Private Function wf_GetFileSize(ByVal MyFilePath As String) As Long
        Try
            Dim FileInfo As New FileInfo(MyFilePath)
            Dim FileLen As Double = FileInfo.Length
            ' wd_Size holds the size in kilobytes to two decimals; 1536 bytes gives 1.5.
            wd_Size = (Round((FileLen / 1024), 2))
            ' Returns the size in bytes; wp_Add ignores this value and uses wd_Size instead.
            wf_GetFileSize = FileLen
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Function
        End Try
    End Function


#End Region
End Class
