' Lets the user pick one file through a file dialog, add notes, and append a row describing that
' file to a DataTable the caller supplies through ExpenseAttachment. Save first validates that a
' path was entered, then takes the add path when StaticID is 0 and the edit path otherwise. The
' caller must set ExpenseAttachment before Save, because adding builds the new row from that
' table.
Option Explicit On
Imports System.IO
Public Class frmAttachmentExpense
    Implements IMaster

#Region " Declarations "
    Private wl_StaticID As Long

    'Expense Attachment table passed on parent module of current module.
    Private odt_ExpAtt As DataTable
#End Region

#Region " Property "
    Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property

    'Set/Get Expense Attachment value from the table.
    Property ExpenseAttachment() As DataTable
        Get
            Return odt_ExpAtt
        End Get
        Set(ByVal value As DataTable)
            odt_ExpAtt = value
        End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' The result is True unless the path box is empty or only spaces; then the error provider
    ''' marks the box and focus goes to the browse button.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                epExpAtt.SetError(txtFileName, "Please browse the file to attach")
                btnOpenDialogBox.Focus()
            Else
                epExpAtt.SetError(txtFileName, "")
            End If

            If wf_Isvalid Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim orow As DataRow
        Dim lDRows() As DataRow = Nothing
        ' The table must have aexFilePath, aexFileName and aexNotes columns, since the new row
        ' takes its schema from it.
        orow = odt_ExpAtt.NewRow

        Try
            Dim lStrfilename As String
            ' Only the file name is compared, so C:\a\r.pdf and D:\b\r.pdf both give r.pdf and the
            ' second is refused; rows with IsDeleted true are not counted.
            If odt_ExpAtt.Rows.Count > 0 Then
                lStrfilename = Path.GetFileName(txtFileName.Text)
                'Doubled quotes escape the literal for the filter expression.
                lDRows = odt_ExpAtt.Select("aexFileName = '" & lStrfilename.Replace("'", "''") & "' AND IsDeleted = FALSE")
                If lDRows.Length > 0 Then
                    MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
            End If

            lStrfilename = IO.Path.GetFileName(txtFileName.Text)
            orow("aexFilePath") = Trim(txtFileName.Text)
            orow("aexFileName") = lStrfilename
            orow("aexNotes") = Trim(txtNotes.Text)
            odt_ExpAtt.Rows.Add(orow)


            ' The form closes only after a successful add; after a duplicate warning it stays open
            ' for another choice.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            orow = Nothing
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

#Region " Events "
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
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

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Using obj As New OpenFileDialog()
            obj.Filter = "All files(*.*)|*.*"
            obj.ShowDialog()

            ' Cancelling leaves FileName empty, so the box keeps its earlier path.
            If obj.FileName <> "" Then txtFileName.Text = obj.FileName.ToString()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' The Catch block handles every error, so the cursor is reset even when the dialog fails.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
