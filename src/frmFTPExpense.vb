' Lets the user pick a file, add notes and, on save, append a row describing that file to a
' DataTable supplied by the caller through ExpenseFTP. The caller must assign that table before
' saving, since wp_Add builds its row from it. Save first requires a non-blank path, then adds a
' row when StaticID is zero or calls wp_Edit otherwise. wf_GetFileSize leaves the size in a shared
' field that wp_Add reads right after calling it.
Imports System.IO

Public Class frmFTPExpense
    Implements IMaster
    ''' <summary>
    ''' Size of the chosen file in kilobytes, rounded to two decimals; set by wf_GetFileSize and
    ''' read by wp_Add.
    ''' </summary>
    Private wd_Size As Double
    ''' <summary>
    ''' Zero sends save to wp_Add; any other value sends it to wp_Edit.
    ''' </summary>
    Private wl_StaticID As Long
    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property

    ''' <summary>
    ''' Rows added here need the columns fexFilePath, fexFileName, fexNotes and fexFilesize.
    ''' </summary>
    Private odt_ExpFTP As DataTable
    Public Property ExpenseFTP() As DataTable
        Get
            Return odt_ExpFTP
        End Get
        Set(ByVal value As DataTable)
            odt_ExpFTP = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            ' A path of only spaces counts as empty; on failure the error icon marks the text box
            ' and focus moves to the browse button.
            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                epFTPExpense.SetError(txtFileName, "Please browse the file")
                btnOpenDialogBox.Focus()
            Else
                epFTPExpense.SetError(txtFileName, "")
            End If

            If wf_Isvalid Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add
        ' Created outside the Try, so a missing table raises an error that btnSave_Click's handler
        ' reports.
        Dim lrow As DataRow = odt_ExpFTP.NewRow()
        Try
            Dim ls_FileName As String = Path.GetFileName(txtFileName.Text)
            ' Must run before fexFilesize is set because it fills wd_Size; for example, 3000 bytes
            ' gives 3000 / 1024 = 2.9297, rounded to 2.93. If reading the size fails, the message
            ' is shown, no row is added and the form stays open.
            wf_GetFileSize(txtFileName.Text)
            lrow("fexFilePath") = Trim(txtFileName.Text)
            lrow("fexFileName") = ls_FileName
            lrow("fexNotes") = Trim(txtNotes.Text)
            lrow("fexFilesize") = wd_Size
            odt_ExpFTP.Rows.Add(lrow)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lrow = Nothing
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

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldlg_file As New OpenFileDialog()
            ldlg_file.Filter = "All files(*.*)|*.*"
            ' A cancelled dialog leaves FileName empty, so the existing path is kept.
            ldlg_file.ShowDialog()
            If ldlg_file.FileName <> "" Then
                txtFileName.Text = ldlg_file.FileName.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Placed after the Try so the cursor is restored even when an error was caught.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function wf_GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFile As New FileInfo(MyFilePath)
        Dim FileSizeMB As Double
        ' Length is in bytes.
        FileSizeMB = MyFile.Length     'get size of file
        wd_Size = Math.Round(FileSizeMB / 1024, 2)
        Return CLng(FileSizeMB)
    End Function

End Class
