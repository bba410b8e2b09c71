' Lets the user pick a file and type notes, then appends them as a new row to a DataTable the
' caller supplies through LinkDetail. The caller must set LinkDetail before OK is pressed, because
' wp_Add builds its row from that table. StaticID decides what OK does: zero runs the add step,
' any other value runs the edit step. OK first validates, then runs that step and closes the form.
' The browse button fills the path box that validation checks.
Option Strict On
Option Explicit On
Imports System.Windows.Forms
Imports System.IO
Public Class frmLinkTimesheetDetail
    Implements IMaster
#Region "Local Variable"
    Private wl_StaticID As Long
    ''' <summary>
    ''' Held by reference, so rows added here appear in the caller's table.
    ''' </summary>
    Private odt_LinkDetail As DataTable
#End Region

#Region "Properties"
    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property
    Public Property LinkDetail() As DataTable
        Get
            Return odt_LinkDetail
        End Get
        Set(ByVal Value As DataTable)
            odt_LinkDetail = Value
        End Set
    End Property
#End Region

#Region "Validation"
    ''' <summary>
    ''' Fails when the path box is blank or only whitespace. A filled box clears any earlier
    ''' error-provider message, so a stale warning disappears.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                epLnkTsDetail.SetError(txtFileName, "Please browse the file to link")
                ' Focus goes to the browse button, which is how the path box normally gets filled.
                btnOpenDialogBox.Focus()
            Else
                epLnkTsDetail.SetError(txtFileName, "")
            End If

            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function
#End Region

#Region "Procedure"

    Private Sub wp_Add() Implements IMaster.wp_Add
        ' Created from the table's schema before the Try, so a LinkDetail left as Nothing raises
        ' here and is caught by btnOK_Click instead. The row joins the table only at Rows.Add.
        Dim lrow As DataRow = odt_LinkDetail.NewRow
        Dim larrStr() As DataRow = Nothing
        Dim lstr As String
        Try
            ' Duplicates are compared by file name alone, so C:\a\x.txt and D:\b\x.txt count as
            ' the same file.
            lstr = Path.GetFileName(txtFileName.Text)
            If odt_LinkDetail.Rows.Count > 0 Then
                ' Single quotes are doubled for the Select filter syntax, so it's.doc becomes
                ' 'it''s.doc'. Rows with IsDeleted set are skipped, so a removed file can be
                ' linked again.
                larrStr = odt_LinkDetail.Select("ltmdFileName = '" & lstr.Replace("'", "''") & "' AND IsDeleted = FALSE")
                If larrStr.Length > 0 Then
                    ' Leaves without adding a row, but the form still closes because btnOK_Click
                    ' closes after wp_Add either way.
                    MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
            End If

            If Trim(txtFileName.Text) = "" Then
                lrow("ltmdFilePath") = ""
            Else
                lrow("ltmdFilePath") = Trim(txtFileName.Text)
            End If


            If Trim(lstr) = "" Then
                lrow("ltmdFileName") = ""
            Else
                lrow("ltmdFileName") = lstr
            End If

            If Trim(txtNotes.Text) = "" Then
                lrow("ltmdNotes") = ""
            Else
                lrow("ltmdNotes") = Trim(txtNotes.Text)
            End If
            ' The table needs columns ltmdFilePath, ltmdFileName, ltmdNotes and IsDeleted, which
            ' the filter above reads.
            odt_LinkDetail.Rows.Add(lrow)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lrow = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "events"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            If wf_Isvalid() Then
                ' Zero means no existing link is being edited.
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                Me.Close()

            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Dim lDialog As OpenFileDialog
        Me.Cursor = Cursors.WaitCursor
        Try
            lDialog = New OpenFileDialog()
            lDialog.Filter = "All files(*.*)|*.*"
            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, so the
            ' box keeps its previous text.
            lDialog.ShowDialog()
            If Not lDialog.FileName = "" Then
                txtFileName.Text = lDialog.FileName.ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Placed after the Try so the arrow cursor comes back even after an error has been shown.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
