' Shows a dialog where the user picks a file and adds notes, then appends them as a new row to a
' DataTable that the caller supplies. The caller must set AttachmentDetail before OK is pressed.
' Only a reference to the table is kept, so the caller sees any row added here after the form
' closes. On OK, wf_Isvalid checks that a file was chosen. A StaticID of zero then sends control
' to wp_Add, and any other value to wp_Edit.
Imports System.IO

Public Class frmAttachmentTimesheetDetail
    Implements TimeTracker.IMaster

    'Attachment Timesheet Detail
    Dim wl_StaticID As Long
    ''' <summary>
    ''' Zero means the attachment is new, and btnOK_Click uses this to choose between adding and
    ''' editing.
    ''' </summary>
    Public Property StaticID() As Int64
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Int64)
            wl_StaticID = value
        End Set
    End Property

    Dim odt_AttDetail As DataTable
    ''' <summary>
    ''' wp_Add reads the atmdFilePath, atmdFileName, atmdNotes and IsDeleted columns of this table.
    ''' </summary>
    Public Property AttachmentDetail() As DataTable
        Get
            Return odt_AttDetail
        End Get
        Set(ByVal value As DataTable)
            odt_AttDetail = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim lb_IsValid As Boolean

        Try

            lb_IsValid = True

            ' Text of only spaces counts as empty, so the error provider flags the box and focus
            ' moves to the browse button.
            If Trim(txtFileName.Text) = "" Then
                lb_IsValid = False
                epATD.SetError(txtFileName, "Please browse the file to attach")
                btnOpenDialogBox.Focus()
            Else : epATD.SetError(txtFileName, "")
            End If

            If lb_IsValid = True Then
                lb_IsValid = True
            Else
                lb_IsValid = False
                Return lb_IsValid
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Return lb_IsValid
        End Try

        Return lb_IsValid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim odr_Newrow As DataRow
        Dim ls_FileName As String
        Dim ldtr_FND As DataRow()

        ' NewRow runs before the Try, so a table that was never set raises its error in
        ' btnOK_Click's handler instead of here.
        odr_Newrow = odt_AttDetail.NewRow()
        ldtr_FND = Nothing

        Try

            If odt_AttDetail.Rows.Count > 0 Then
                ls_FileName = Path.GetFileName(txtFileName.Text)
                ' Files match by bare name, so C:\a\x.txt and D:\b\x.txt count as duplicates.
                ' Apostrophes are doubled so a name like O'Brien.txt keeps the filter valid. Rows
                ' flagged IsDeleted are ignored, so a removed file can be added again.
                ldtr_FND = odt_AttDetail.Select("atmdFileName = '" & ls_FileName.Replace("'", "''") & "' AND IsDeleted = FALSE")

                If ldtr_FND.Length > 0 Then
                    MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
            End If

            ls_FileName = Path.GetFileName(txtFileName.Text)

            If Trim(txtFileName.Text) = "" Then odr_Newrow("atmdFilePath") = "" Else odr_Newrow("atmdFilePath") = Trim(txtFileName.Text)
            If Trim(ls_FileName) = "" Then odr_Newrow("atmdFileName") = "" Else odr_Newrow("atmdFileName") = ls_FileName
            If Trim(txtNotes.Text) = "" Then odr_Newrow("atmdNotes") = "" Else odr_Newrow("atmdNotes") = Trim(txtNotes.Text)

            ' A row only joins the table here, and btnOK_Click closes the form even after the
            ' duplicate message.
            odt_AttDetail.Rows.Add(odr_Newrow)

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            odr_Newrow = Nothing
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

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If wf_Isvalid() = True Then
                If wl_StaticID = 0 Then wp_Add() Else wp_Edit()
                Me.Close()
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click

        Dim lf_FileDialog As OpenFileDialog
        Me.Cursor = Cursors.WaitCursor

        Try
            lf_FileDialog = New OpenFileDialog
            lf_FileDialog.Filter = "All files(*.*)|*.*"
            lf_FileDialog.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so the earlier path stays.
            If lf_FileDialog.FileName <> "" Then txtFileName.Text = lf_FileDialog.FileName.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' This reset comes after the Try, so it also runs when an error was shown.
        Me.Cursor = Cursors.Arrow

    End Sub
End Class
