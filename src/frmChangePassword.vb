Imports GalbetiaKey.est
Imports System.ComponentModel
''' <summary>
''' Lets the signed-in employee replace their password. The save button runs wp_Save, which escapes
''' and trims the three boxes, uses wf_Isvalid to check that none is blank, and confirms the old
''' password against the Employee row for gl_EmpID. Only when the new and confirm entries match does
''' it write the new password and clear the form through wp_Clear. On load, wp_CheckRightsOnLoad
''' switches the first toolbar item on or off from the modify right. Typing in a box removes that
''' box's error mark, and every handler shows any exception in a message box instead of letting it
''' escape.
''' </summary>
Public Class frmChangePassword
    Implements ITransaction

    ''' <summary>
    ''' Rights flags passed to gp_CheckModuleRights on load; this form reads only wb_Modify
    ''' afterwards.
    ''' </summary>
    Dim wb_Add, wb_Modify, wb_Delete As Boolean

#Region "Transactions"
#Region "OverRides"
    ''' <summary>
    ''' Checks all three boxes without stopping at the first blank one, so every empty box gets its
    ''' own error mark; text made only of spaces counts as blank because of Trim.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If Trim(txtOldPwd.Text) = "" Then
                errProvider.SetError(txtOldPwd, "Plese enter Old Password")
                wf_Isvalid = False
            End If
            If Trim(txtNewPwd.Text) = "" Then
                errProvider.SetError(txtNewPwd, "Please enter New Password")
                wf_Isvalid = False
            End If
            If Trim(txtConfirmPwd.Text) = "" Then
                errProvider.SetError(txtConfirmPwd, "Please enter Confirm Password")
                wf_Isvalid = False
            End If
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    ''' <summary>
    ''' Empties the boxes and removes their error marks; wp_Save calls it after a successful update
    ''' so the form is ready for another change.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtConfirmPwd.Text = ""
            txtNewPwd.Text = ""
            txtOldPwd.Text = ""
            errProvider.SetError(txtConfirmPwd, "")
            errProvider.SetError(txtNewPwd, "")
            errProvider.SetError(txtOldPwd, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
#End Region
#End Region

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmChangePassword_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Drops the reference kept in objfrmChangePassword so it no longer points at this
            ' closing form.
            objfrmChangePassword = Nothing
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
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Removes the mark set by wf_Isvalid as soon as the user edits the box; the next two handlers
    ''' do the same for their own boxes.
    ''' </summary>
    Private Sub txtOldPwd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldPwd.TextChanged
        Try
            errProvider.SetError(txtOldPwd, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub txtNewPwd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPwd.TextChanged
        Try
            errProvider.SetError(txtNewPwd, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub txtConfirmPwd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmPwd.TextChanged
        Try
            errProvider.SetError(txtConfirmPwd, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Save()
        Dim ll_EmpId As Long
        Dim gs_SQLQuery, gs_OldPwd, gs_ConfirmPwd, gs_NewPwd As String
        ' Single quotes are doubled before trimming so the text can sit inside a quoted SQL
        ' literal, for example O'k becomes O''k; because of Trim, leading and trailing spaces are
        ' never stored or compared.
        gs_OldPwd = Trim(txtOldPwd.Text.Replace("'", "''"))
        gs_NewPwd = Trim(txtNewPwd.Text.Replace("'", "''"))
        gs_ConfirmPwd = Trim(txtConfirmPwd.Text.Replace("'", "''"))
        Try

            If wf_Isvalid() Then
                ' Finds the current employee's row only if its stored password equals the escaped
                ' old password.
                gs_SQLQuery = "SELECT empId FROM Employee WHERE empPassword='" & gs_OldPwd & "' AND empId=" & gl_EmpID
                ll_EmpId = CLng(Access.GetSingleValue(gs_SQLQuery))
                ' A positive id is taken as proof that the old password matched.
                If ll_EmpId > 0 Then
                    ' Both values are already escaped and trimmed, so entries that differ only by
                    ' outer spaces count as equal.
                    If gs_NewPwd = gs_ConfirmPwd Then
                        gs_SQLQuery = "UPDATE Employee Set empPassword='" & gs_NewPwd & "' WHERE empId=" & gl_EmpID
                        Access.UpdateStatement(gs_SQLQuery)
                        MsgBox("Record Saved.", MsgBoxStyle.Information, "TimeTracker")
                        wp_Clear()
                    Else
                        MsgBox("New Password & Confirm Password Did Not Match !!!", MsgBoxStyle.Exclamation, "TimeTracker")
                    End If
                Else
                    MsgBox("Old Password Did Not Match !!!", MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If
            ll_EmpId = 0
            gs_SQLQuery = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips the rights lookup, leaving the toolbar as designed.
            If gl_ProfileID <> -1 Then
                gp_CheckModuleRights(34, wb_Add, wb_Modify, wb_Delete)
                ' Only the modify right decides whether the first toolbar item is usable.
                If wb_Modify = False Then
                    TlStrip.Items.Item(0).Enabled = False
                ElseIf wb_Modify Then
                    TlStrip.Items.Item(0).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
