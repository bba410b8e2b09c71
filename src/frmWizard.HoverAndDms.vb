' Gives the wizard's navigation buttons a hover highlight and handles the document-path step. Each
' MouseHover handler sets a button's BackgroundImage to an orange resource, and the matching
' MouseLeave handler puts back the resting image: green for arrow and finish buttons, gray for
' skip buttons. Each hover and leave pair must name matching images, or a button keeps its
' highlight or changes look after the first hover. The click handlers move the tcTTWizard tab
' control between tpBDEntry and tpThankyou, let the user pick a folder into txtDMSPath, or close
' the form. Every handler wraps its body in Try and shows any exception in a critical message box
' titled "TimeTracker", so nothing escapes the event.
Imports TimeTracker.Common

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "OTForm"
    ''' <summary>
    ''' MouseHover fires only after the pointer has rested on the button for the system hover time,
    ''' not on entry, so the orange arrow appears after a short pause.
    ''' </summary>
    Private Sub btnNextBD_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextBD.MouseHover
        Try
            Me.btnNextBD.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            ' If this assignment fails, for example because a resource cannot be loaded, the user
            ' sees the message and the button keeps whatever image it already had.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' MouseLeave also fires when the pointer leaves before MouseHover was raised; in that case
    ''' this assignment changes nothing visible.
    ''' </summary>
    Private Sub btnNextBD_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextBD.MouseLeave
        Try
            Me.btnNextBD.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Backward buttons use the orange_left and green_left pair, mirroring the right-arrow pair
    ''' used by the forward buttons.
    ''' </summary>
    Private Sub btnPreOT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreOT.MouseHover
        Try
            Me.btnPreOT.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Whatever image the button starts with, after its first hover it rests on green_left from
    ''' then on.
    ''' </summary>
    Private Sub btnPreOT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreOT.MouseLeave
        Try
            Me.btnPreOT.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "TimeUnitForm"
    ''' <summary>
    ''' Same right-arrow pair as btnNextBD; each handler names its resource directly, so changing
    ''' the arrow art means editing every forward-button handler in this file.
    ''' </summary>
    Private Sub btnNxtTU_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtTU.MouseHover
        Try
            Me.btnNxtTU.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns btnNxtTU to green_right once the pointer is gone.
    ''' </summary>
    Private Sub btnNxtTU_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtTU.MouseLeave
        Try
            Me.btnNxtTU.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreBD sits in this region but uses the same left-arrow pair as btnPreOT.
    ''' </summary>
    Private Sub btnPreBD_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreBD.MouseHover
        Try
            Me.btnPreBD.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resting image for btnPreBD, matching the left-arrow pair set on hover.
    ''' </summary>
    Private Sub btnPreBD_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreBD.MouseLeave
        Try
            Me.btnPreBD.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Employee Form"
    ''' <summary>
    ''' Skip-style buttons switch between skip_orange_wizard on hover and skip_gray_wizard at rest;
    ''' btnClose and every close button in the regions below share this one pair.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        Try
            Me.btnClose.BackgroundImage = My.Resources.skip_orange_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gray, not green, is the resting state for skip buttons.
    ''' </summary>
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        Try
            Me.btnClose.BackgroundImage = My.Resources.skip_gray_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Introduction"
    ''' <summary>
    ''' The introduction page's skip button follows the same orange-on-hover rule as the other close
    ''' buttons.
    ''' </summary>
    Private Sub btnIntroClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntroClose.MouseHover
        Try
            Me.btnIntroClose.BackgroundImage = My.Resources.skip_orange_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Puts btnIntroClose back to its gray resting image.
    ''' </summary>
    Private Sub btnIntroClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntroClose.MouseLeave
        Try
            Me.btnIntroClose.BackgroundImage = My.Resources.skip_gray_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Employee"
    ''' <summary>
    ''' btnCloseEmp is a separate control from btnClose, so each needs its own hover and leave
    ''' handlers even though both use the same images.
    ''' </summary>
    Private Sub btnCloseEmp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseEmp.MouseHover
        Try
            Me.btnCloseEmp.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gray resting image for btnCloseEmp.
    ''' </summary>
    Private Sub btnCloseEmp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseEmp.MouseLeave
        Try
            Me.btnCloseEmp.BackgroundImage = My.Resources.skip_gray_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#End Region

#Region "Project Form"
    ''' <summary>
    ''' Hover highlight for the project page's skip button.
    ''' </summary>
    Private Sub btnClosePro_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClosePro.MouseHover
        Try
            Me.btnClosePro.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Restores gray when the pointer leaves btnClosePro.
    ''' </summary>
    Private Sub btnClosePro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClosePro.MouseLeave
        Try
            Me.btnClosePro.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Task Form"
    ''' <summary>
    ''' Hover highlight for the task page's skip button.
    ''' </summary>
    Private Sub btnCloseTsk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseTsk.MouseHover
        Try
            Me.btnCloseTsk.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Restores gray when the pointer leaves btnCloseTsk.
    ''' </summary>
    Private Sub btnCloseTsk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseTsk.MouseLeave
        Try
            Me.btnCloseTsk.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "ExpenseType"
    ''' <summary>
    ''' Hover highlight for btnCloseExpenseType, same skip pair.
    ''' </summary>
    Private Sub btnCloseExpenseType_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseExpenseType.MouseHover
        Try
            Me.btnCloseExpenseType.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns btnCloseExpenseType to skip_gray_wizard.
    ''' </summary>
    Private Sub btnCloseExpenseType_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseExpenseType.MouseLeave
        Try
            Me.btnCloseExpenseType.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Work Order"
    ''' <summary>
    ''' Hover highlight for btnCloseWO, same skip pair.
    ''' </summary>
    Private Sub btnCloseWO_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseWO.MouseHover
        Try
            Me.btnCloseWO.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns btnCloseWO to skip_gray_wizard.
    ''' </summary>
    Private Sub btnCloseWO_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseWO.MouseLeave
        Try
            Me.btnCloseWO.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Leave"
    ''' <summary>
    ''' Hover highlight for btnLvClose, same skip pair.
    ''' </summary>
    Private Sub btnLvClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLvClose.MouseHover
        Try
            Me.btnLvClose.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns btnLvClose to skip_gray_wizard.
    ''' </summary>
    Private Sub btnLvClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLvClose.MouseLeave
        Try
            Me.btnLvClose.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "OverTime"
    ''' <summary>
    ''' Hover highlight for btnCloseOT, same skip pair.
    ''' </summary>
    Private Sub btnCloseOT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseOT.MouseHover
        Try
            Me.btnCloseOT.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Returns btnCloseOT to skip_gray_wizard.
    ''' </summary>
    Private Sub btnCloseOT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseOT.MouseLeave
        Try
            Me.btnCloseOT.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Daily Expenses"
    ''' <summary>
    ''' Hover highlight for btnCloseBDE, same skip pair.
    ''' </summary>
    Private Sub btnCloseBDE_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseBDE.MouseHover
        Try
            Me.btnCloseBDE.BackgroundImage = My.Resources.skip_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns btnCloseBDE to skip_gray_wizard.
    ''' </summary>
    Private Sub btnCloseBDE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseBDE.MouseLeave
        Try
            Me.btnCloseBDE.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Tank"
    ''' <summary>
    ''' Hover highlight for btnCloseTnk, same skip pair.
    ''' </summary>
    Private Sub btnCloseTnk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseTnk.MouseHover
        Try
            Me.btnCloseTnk.BackgroundImage = My.Resources.skip_orange_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns btnCloseTnk to skip_gray_wizard.
    ''' </summary>
    Private Sub btnCloseTnk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseTnk.MouseLeave
        Try
            Me.btnCloseTnk.BackgroundImage = My.Resources.skip_gray_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Finish"
    ''' <summary>
    ''' The finish button has its own pair, finish_orange_wizard on hover and finish_green_wizard at
    ''' rest, instead of the arrow or skip images.
    ''' </summary>
    Private Sub btnFinish_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinish.MouseHover
        Try
            Me.btnFinish.BackgroundImage = My.Resources.finish_orange_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Green is the finish button's resting image.
    ''' </summary>
    Private Sub btnFinish_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinish.MouseLeave
        Try
            Me.btnFinish.BackgroundImage = My.Resources.finish_green_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Document Management"
    ''' <summary>
    ''' Lets the user browse for a folder, starting from the path already shown in txtDMSPath.
    ''' </summary>
    Private Sub btnDMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDMS.Click
        Try
            Dim ofdialog As New FolderBrowserDialog
            ' Presetting SelectedPath makes the dialog open at the current path instead of its
            ' default location.
            ofdialog.SelectedPath = Me.txtDMSPath.Text
            ' The returned DialogResult is not checked; after Cancel, SelectedPath still holds the
            ' value set above, so the next step writes the text box's own content back into it.
            ofdialog.ShowDialog()

            ' Only an empty path is skipped: with an empty text box, Cancel leaves SelectedPath as
            ' "" and txtDMSPath is left as it was.
            If Not ofdialog.SelectedPath = "" Then
                ' SelectedPath is already a String, so ToString copies the chosen folder path
                ' unchanged.
                Me.txtDMSPath.Text = ofdialog.SelectedPath.ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Skipping this step closes the whole wizard form rather than moving to another tab, and
    ''' txtDMSPath is not read here.
    ''' </summary>
    Private Sub btnDMSSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDMSSkip.Click
        Try
            ' Close raises FormClosing, where a handler can cancel it, and then FormClosed before
            ' the form is gone.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Previous button for Thank you Page"
    ''' <summary>
    ''' Goes back by selecting tpBDEntry directly; the target tab is fixed here, not computed from
    ''' the current tab index.
    ''' </summary>
    Private Sub btnPrevBDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevBDE.Click
        Try
            ' Assigning SelectedTab raises the TabControl's Selecting and Selected events just as
            ' a user click on the tab would.
            Me.tcTTWizard.SelectedTab = Me.tpBDEntry
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Forward navigation from this step always lands on tpThankyou.
    ''' </summary>
    Private Sub btnNxtTnk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtTnk.Click
        Try
            Me.tcTTWizard.SelectedTab = Me.tpThankyou
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' btnDMSSkip is a skip-style button, so it gets the orange skip image on hover like the close
    ''' buttons.
    ''' </summary>
    Private Sub btnDMSSkip_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDMSSkip.MouseHover
        Try
            Me.btnDMSSkip.BackgroundImage = My.Resources.skip_orange_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the gray skip image on btnDMSSkip.
    ''' </summary>
    Private Sub btnDMSSkip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDMSSkip.MouseLeave
        Try
            Me.btnDMSSkip.BackgroundImage = My.Resources.skip_gray_wizard

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Backward buttons on this step use the same left-arrow pair as btnPreOT and btnPreBD.
    ''' </summary>
    Private Sub btnPrevBDE_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevBDE.MouseHover
        Try
            Me.btnPrevBDE.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resting green_left image for btnPrevBDE.
    ''' </summary>
    Private Sub btnPrevBDE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevBDE.MouseLeave
        Try
            Me.btnPrevBDE.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Forward buttons on this step use the same right-arrow pair as btnNextBD and btnNxtTU.
    ''' </summary>
    Private Sub btnNxtTnk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtTnk.MouseHover
        Try
            Me.btnNxtTnk.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resting green_right image for btnNxtTnk.
    ''' </summary>
    Private Sub btnNxtTnk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtTnk.MouseLeave
        Try
            Me.btnNxtTnk.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
