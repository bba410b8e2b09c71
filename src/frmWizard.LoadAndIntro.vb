' Runs the navigation of a tabbed wizard form. Load fixes the form's size and position and hides
' the project-manager controls and the previous button. The Next button picks between the employee
' and project tabs based on the edition value. Closing the form clears the shared objfrmWizard
' reference and shows frmMainEnterprise again. Each handler catches any exception and shows its
' message in a critical message box instead of letting it propagate.
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            tcTTWizard.Location = New System.Drawing.Point(-5, -21)
            Me.Width = 699
            Me.Height = 601
            cboProjectManager.Visible = False
            lblProjectManager.Visible = False
            btnPreviousNew.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub frmWizard_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clearing the shared reference before showing the main form leaves no handle to this
            ' closed instance.
            objfrmWizard = Nothing
            frmMainEnterprise.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.Click
        Try
            ' When lg_Edition is 8, the employee tab is skipped and the wizard jumps to the
            ' project tab, hiding the project-manager controls again and resetting Sunday to
            ' unchecked. Any other value opens the employee tab.
            If lg_Edition = 8 Then
                tcTTWizard.SelectedTab = tpProject
                cboProjectManager.Visible = False
                lblProjectManager.Visible = False
                chkSunday.CheckState = CheckState.Unchecked
            Else
                tcTTWizard.SelectedTab() = tpEmployee
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnIntro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.Click
        Try
            tcTTWizard.SelectedTab = tpIntroduction
            ' Going back to the introduction also removes every tooltip registered on ttToolTip.
            ttToolTip.RemoveAll()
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


#Region "ITransaction Interface"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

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

End Class
