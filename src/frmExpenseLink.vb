''' <summary>
''' Lets the user pick a file and add notes, then on Save appends a link row to a DataTable that the
''' caller supplies through ExpenseLink. Save validates that a file was chosen, and a StaticID of
''' zero sends it to the add path. The add path rejects a file name already held by a row not marked
''' deleted. Before that, it stores the path, name and notes with single quotes doubled. The caller
''' must set ExpenseLink before Save, since adding starts by calling NewRow on it.
''' </summary>
Public Class frmExpenseLink
    Implements IMaster

    ''' <summary>
    ''' Zero means a new link; any other value routes Save to wp_Edit.
    ''' </summary>
    Private wl_StaticID As Long
    ''' <summary>
    ''' Rows added here appear in the caller's table, which needs the columns lexFilePath,
    ''' lexFileName, lexNotes and IsDeleted.
    ''' </summary>
    Private odt_ExpDetail As DataTable

#Region " Properties "

    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal lp_NewValue As Long)
            wl_StaticID = lp_NewValue
        End Set
    End Property

    Public Property ExpenseLink() As DataTable
        Get
            Return odt_ExpDetail
        End Get
        Set(ByVal odt_DataSource As DataTable)
            odt_ExpDetail = odt_DataSource
        End Set
    End Property

#End Region

#Region "Implements"
    ''' <summary>
    ''' The only check is a non-blank trimmed file name. On failure it shows the error beside the
    ''' box and moves focus to the browse button; on success it clears that error.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                Call epExpLnk.SetError(txtFileName, "Please browse the file to link")
                Call btnOpenDialogBox.Focus()
            Else
                Call epExpLnk.SetError(txtFileName, "")
            End If

            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        ' NewRow runs before the Try, so an unset table raises into btnSave_Click's handler
        ' instead.
        Dim dr_ExpDetail As DataRow = odt_ExpDetail.NewRow
        Dim dr_Linked() As DataRow = Nothing

        Try
            ' For example, C:\docs\a'b.pdf gives a'b.pdf, stored as a''b.pdf and matched in the
            ' filter as 'a''''b.pdf'.
            Dim sl_Filename As String = IO.Path.GetFileName(txtFileName.Text)
            If odt_ExpDetail.Rows.Count > 0 Then
                ' Stored names hold each single quote doubled, so the name is matched doubled.
                ' Single quotes are doubled because Select takes a filter expression in which a
                ' quote would end the string literal. Rows with IsDeleted set to TRUE are ignored,
                ' so a file removed earlier can be linked again.
                dr_Linked = odt_ExpDetail.Select("lexFileName = '" & sl_Filename.Replace("'", "''''") & "' AND IsDeleted = FALSE")
                If dr_Linked.Length > 0 Then
                    MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
            End If
            ' The path is trimmed, but the file name taken from the untrimmed text is not.
            dr_ExpDetail.Item("lexFilePath") = Trim(txtFileName.Text.Replace("'", "''"))
            dr_ExpDetail.Item("lexFileName") = sl_Filename.Replace("'", "''")
            dr_ExpDetail.Item("lexNotes") = Trim(txtNotes.Text.Replace("'", "''"))

            odt_ExpDetail.Rows.Add(dr_ExpDetail)

            ' The form closes only after a row is added, while a duplicate exits early and leaves
            ' it open for another choice.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dr_ExpDetail = Nothing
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

#Region "Subs and Functions"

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

        ' The cursor is restored after the Try, so it is reset even when the dialog raises an
        ' error that the Catch reports.
        Me.Cursor = Cursors.WaitCursor
        Try
            Using MyOpenFileDialog As New OpenFileDialog()
            MyOpenFileDialog.Filter = "All files(*.*)|*.*"
            MyOpenFileDialog.ShowDialog()
            ' A fresh dialog starts with an empty FileName, so cancelling leaves the text box
            ' unchanged.
            If MyOpenFileDialog.FileName <> "" Then
                Me.txtFileName.Text = MyOpenFileDialog.FileName.ToString
            End If
            End Using

        Catch oExcept As System.Exception
            MsgBox(oExcept.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

End Class
