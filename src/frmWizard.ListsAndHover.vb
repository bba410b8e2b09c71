' Event handlers for a wizard form. Pairs of radio buttons switch whether the overtime hours and
' reason boxes, or txtBDEntry, can be edited. A committed choice in the task category combo box
' refills lstTask with a fixed set of task names. Add buttons copy the selected list entry, or
' every entry, into multiline text boxes and skip any text already present. Next and previous
' buttons swap between orange images on hover and green images on leave. Every handler with a body
' catches its exceptions and reports them in a message box titled "TimeTracker", so the form stays
' open after a failure.
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' rbCOT_CheckedChanged writes the same two boxes with the opposite test. When both radio
    ''' buttons change together, the two handlers agree. When only one fires, that button's own
    ''' Checked value decides the result.
    ''' </summary>
    Private Sub rbNNCOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNNCOT.CheckedChanged
        Try
            ' A checked rbNNCOT means no overtime is entered, so the hours and reason boxes are
            ' locked.
            If rbNNCOT.Checked = True Then
                txtOTHours.Enabled = False
                txtOTReason.Enabled = False
            Else
                txtOTHours.Enabled = True
                txtOTReason.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors rbNNCOT_CheckedChanged: a checked rbCOT unlocks the hours and reason boxes, and
    ''' an unchecked one locks them again.
    ''' </summary>
    Private Sub rbCOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCOT.CheckedChanged
        Try
            If rbCOT.Checked = True Then
                txtOTHours.Enabled = True
                txtOTReason.Enabled = True
            Else
                txtOTHours.Enabled = False
                txtOTReason.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A checked rbDNAllow locks txtBDEntry. rbAllow_CheckedChanged applies the reverse test to the
    ''' same box, so either button leaves it in a matching state.
    ''' </summary>
    Private Sub rbDNAllow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDNAllow.CheckedChanged
        Try
            If rbDNAllow.Checked = True Then
                txtBDEntry.Enabled = False
            Else
                txtBDEntry.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A checked rbAllow unlocks txtBDEntry, and an unchecked one locks it, mirroring
    ''' rbDNAllow_CheckedChanged.
    ''' </summary>
    Private Sub rbAllow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllow.CheckedChanged
        Try
            If rbAllow.Checked = True Then
                txtBDEntry.Enabled = True
            Else
                txtBDEntry.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This is left empty, so the list refill lives in cboTask_SelectionChangeCommitted. That event
    ''' is raised only when the user commits a choice. Setting cboTask.SelectedIndex from code
    ''' therefore does not repopulate lstTask.
    ''' </summary>
    Private Sub cboTask_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTask.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' lstTask is rebuilt from the combo box position, so the meaning of each index depends on the
    ''' order of the items in cboTask. Reordering those items changes which task list appears.
    ''' </summary>
    Private Sub cboTask_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTask.SelectionChangeCommitted
        ' The wait cursor is set before the Try and restored after End Try. The Catch swallows the
        ' exception, so the arrow cursor is restored on both the normal and the failing path.
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Indexes 0 to 3 each load a fixed list. A SelectedIndex of -1 (nothing chosen), or
            ' any index above 3, falls to the Else branch and leaves lstTask empty.
            If cboTask.SelectedIndex = 0 Then

                ' Clearing first makes each choice replace the list instead of appending to it.
                ' txtTask is not touched, so tasks already added from an earlier category stay in
                ' the text box.
                lstTask.Items.Clear()

                lstTask.Items.Add("Requirement Analysis")
                lstTask.Items.Add("Architecture Designing")
                lstTask.Items.Add("Coding")
                lstTask.Items.Add("Documentation")
                lstTask.Items.Add("Testing")
                lstTask.Items.Add("General")
                lstTask.Items.Add("Implementation")
                ' "Billing", "General" and "Implementation" appear in both the index 0 list and
                ' the index 1 list. The Contains check in the add buttons stops them from being
                ' written into txtTask twice when the user switches categories.
                lstTask.Items.Add("Billing")

            ElseIf cboTask.SelectedIndex = 1 Then

                lstTask.Items.Clear()

                lstTask.Items.Add("Requirement")
                lstTask.Items.Add("Brochure Design")
                lstTask.Items.Add("Web Design")
                lstTask.Items.Add("Billing")
                lstTask.Items.Add("General")
                lstTask.Items.Add("Concept design")
                lstTask.Items.Add("sketch out")
                lstTask.Items.Add("Implementation")

            ElseIf cboTask.SelectedIndex = 2 Then

                lstTask.Items.Clear()

                lstTask.Items.Add("Assembling")
                lstTask.Items.Add("Cabling")
                lstTask.Items.Add("Configuration")

            ElseIf cboTask.SelectedIndex = 3 Then

                lstTask.Items.Clear()

                lstTask.Items.Add("Teaching")
                lstTask.Items.Add("Exam")
                lstTask.Items.Add("Extra lectures")

            Else

                ' Any other selection gives an empty list. The add buttons then do nothing,
                ' because their loop or count guard finds no items.
                lstTask.Items.Clear()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This appends only the list entry that is currently selected, one per line, and skips text
    ''' that is already present.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        Try


            ' Both guards must pass. The list must hold items, and lstTask.Text must be non-empty,
            ' which it is only when an entry is selected.
            If lstTask.Items.Count > 0 Then


                If lstTask.Text <> "" Then


                    ' The first entry is written without a leading line break, so the box never
                    ' starts with an empty line.
                    If txtTask.Text = "" Then

                        txtTask.Text = lstTask.Text
                    ElseIf txtTask.Text.Contains(lstTask.Text) = False Then

                        ' vbCrLf keeps one task per line. The check is a case-sensitive substring
                        ' test, not a whole-line match. For example, if txtTask holds "Requirement
                        ' Analysis" and the user adds "Requirement" from the index 1 list,
                        ' Contains finds it inside the first line and "Requirement" is not added.
                        txtTask.Text = txtTask.Text & vbCrLf & lstTask.Text

                    End If


                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This walks lstTask in display order and applies the same empty and Contains rules as
    ''' btnAddItem_Click to every item. No selection is needed.
    ''' </summary>
    Private Sub btnAddItemAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItemAll.Click
        Try


            ' With an empty list the range is 0 To -1, so the loop body never runs and txtTask is
            ' unchanged.
            For i As Integer = 0 To lstTask.Items.Count - 1

                If txtTask.Text = "" Then

                    ' Each item comes from Items as an Object and is used as text here and in the
                    ' Contains test.
                    txtTask.Text = lstTask.Items(i)

                ElseIf txtTask.Text.Contains(lstTask.Items(i)) = False Then

                    ' Items added earlier in this same loop are already in txtTask, so later items
                    ' are checked against them as well. Starting empty with the index 0 list, the
                    ' eight names become eight lines. Pressing the button again adds nothing.
                    txtTask.Text = txtTask.Text & vbCrLf & lstTask.Items(i)

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This applies the btnAddItem_Click rules to lstExpenseType and txtExpenseType: a non-empty
    ''' list and a selected entry are both required, entries are separated by line breaks, and
    ''' substring matches are skipped.
    ''' </summary>
    Private Sub btnItemAddExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemAddExp.Click
        Try


            If lstExpenseType.Items.Count > 0 Then

                If lstExpenseType.Text <> "" Then

                    If txtExpenseType.Text = "" Then

                        ' With an empty box the selection becomes the whole text, so no leading
                        ' line break is written.
                        txtExpenseType.Text = lstExpenseType.Text
                    ElseIf txtExpenseType.Text.Contains(lstExpenseType.Text) = False Then

                        txtExpenseType.Text = txtExpenseType.Text & vbCrLf & lstExpenseType.Text

                    End If

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This copies every expense type into txtExpenseType in list order and skips any entry whose
    ''' text already appears as a substring of the box.
    ''' </summary>
    Private Sub btnAddItemAllExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItemAllExp.Click
        Try


            ' An empty lstExpenseType gives the range 0 To -1, so nothing is added.
            For i As Integer = 0 To lstExpenseType.Items.Count - 1

                If txtExpenseType.Text = "" Then

                    txtExpenseType.Text = lstExpenseType.Items(i)
                ElseIf txtExpenseType.Text.Contains(lstExpenseType.Items(i)) = False Then

                    txtExpenseType.Text = txtExpenseType.Text & vbCrLf & lstExpenseType.Items(i)

                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This closes the whole wizard form, not just one step. btnIntroClose_Click below does the
    ''' same thing.
    ''' </summary>
    Private Sub btnCloseTnk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseTnk.Click
        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnIntroClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntroClose.Click
        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Each navigation button has a hover and leave pair. The hover handler shows the orange image,
    ''' and MouseLeave restores the green image with the same arrow direction. MouseHover is raised
    ''' only after the pointer rests on the button briefly, so the colour change is not instant. A
    ''' button given only the hover handler would stay orange after the pointer leaves.
    ''' </summary>
    Private Sub btnNxtEmployee_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.MouseHover
        Try

            btnNxtEmployee.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' green_right must match the orange_right used on hover, or a right-pointing button would
    ''' change direction when the pointer leaves.
    ''' </summary>
    Private Sub btnNxtEmployee_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.MouseLeave
        Try

            btnNxtEmployee.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnIntro is one of the left-arrow buttons, so it uses orange_left and green_left rather than
    ''' the right images.
    ''' </summary>
    Private Sub btnIntro_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.MouseHover
        Try

            btnIntro.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnIntro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.MouseLeave
        Try

            btnIntro.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNextRM points right and follows the same image pair as btnNxtEmployee.
    ''' </summary>
    Private Sub btnNextRM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextRM.MouseHover
        Try

            btnNextRM.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNextRM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextRM.MouseLeave
        Try

            btnNextRM.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreEmp points left. Its leave handler restores green_left, not green_right.
    ''' </summary>
    Private Sub btnPreEmp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreEmp.MouseHover
        Try

            btnPreEmp.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreEmp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreEmp.MouseLeave
        Try

            btnPreEmp.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNxtProject uses the right-arrow pair, as the other next buttons do.
    ''' </summary>
    Private Sub btnNxtProject_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtProject.MouseHover
        Try

            btnNxtProject.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtProject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtProject.MouseLeave
        Try

            btnNxtProject.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreRM uses the left-arrow pair, as the other previous buttons do.
    ''' </summary>
    Private Sub btnPreRM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreRM.MouseHover
        Try

            btnPreRM.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreRM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreRM.MouseLeave
        Try

            btnPreRM.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNxtTask uses the right-arrow hover image. Its leave handler below restores the green
    ''' right arrow.
    ''' </summary>
    Private Sub btnNxtTask_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtTask.MouseHover
        Try

            btnNxtTask.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtTask_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtTask.MouseLeave
        Try

            btnNxtTask.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreProject shows orange_left on hover, matching the other left-arrow buttons.
    ''' </summary>
    Private Sub btnPreProject_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreProject.MouseHover
        Try

            btnPreProject.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreProject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreProject.MouseLeave
        Try

            btnPreProject.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNxtExpense uses the right-arrow hover image.
    ''' </summary>
    Private Sub btnNxtExpense_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtExpense.MouseHover
        Try

            btnNxtExpense.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtExpense_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtExpense.MouseLeave
        Try

            btnNxtExpense.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnpreTask, with its lowercase prefix, is wired by name through Handles. Renaming the
    ''' control in the designer without renaming it here would break the compile.
    ''' </summary>
    Private Sub btnpreTask_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnpreTask.MouseHover
        Try

            btnpreTask.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnpreTask_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnpreTask.MouseLeave
        Try

            btnpreTask.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNextWeeklyOff follows the right-arrow pattern.
    ''' </summary>
    Private Sub btnNextWeeklyOff_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextWeeklyOff.MouseHover
        Try

            btnNextWeeklyOff.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNextWeeklyOff_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextWeeklyOff.MouseLeave
        Try

            btnNextWeeklyOff.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreExpense follows the left-arrow pattern. Its leave handler puts green_left back.
    ''' </summary>
    Private Sub btnPreExpense_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreExpense.MouseHover
        Try

            btnPreExpense.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreExpense_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreExpense.MouseLeave
        Try

            btnPreExpense.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNxtLeave uses the right-arrow pair.
    ''' </summary>
    Private Sub btnNxtLeave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtLeave.MouseHover
        Try

            btnNxtLeave.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtLeave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtLeave.MouseLeave
        Try

            btnNxtLeave.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreWO uses the left-arrow pair.
    ''' </summary>
    Private Sub btnPreWO_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreWO.MouseHover
        Try

            btnPreWO.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreWO_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreWO.MouseLeave
        Try

            btnPreWO.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnNxtOT uses the right-arrow pair.
    ''' </summary>
    Private Sub btnNxtOT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtOT.MouseHover
        Try

            btnNxtOT.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtOT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtOT.MouseLeave
        Try

            btnNxtOT.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnPreLeave is the last left-arrow button. Like every pair here, its leave handler must
    ''' restore the green image of the same direction.
    ''' </summary>
    Private Sub btnPreLeave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreLeave.MouseHover
        Try

            btnPreLeave.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreLeave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreLeave.MouseLeave
        Try

            btnPreLeave.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
