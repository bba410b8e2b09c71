' Handles the expense form's controls and fills its lookup combos and grids. Most handlers show a
' wait cursor, call a helper routine or open a modal dialog, report any exception in a TimeTracker
' message box, and then restore the arrow cursor. Add buttons pass StaticID 0 and one of the
' form's tables (odt_ExpDetail, odt_ExpLink, odt_ExpAttmnt, odt_FTP) to a dialog. Link, attachment
' and FTP deletes look up the current grid row's static ID with Rows.Find and set IsDeleted to
' True, so the row stays in the table. Choosing a project refills the work combo, choosing a task
' refills the subtask combo, and clicking an expense loads it into wl_ExpID, retrieves it and
' styles every grid.
#Region "Namespace"

Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Office.Interop
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinExplorerBar
Imports System.IO.Path

#End Region
Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form
    Implements IMaster


    ''' <summary>
    ''' Any exception raised while the form closes, including one from a closing event handler, is
    ''' shown in a message box and the form stays open.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' wp_FillCboProject filters by ObjectForm.gl_EmpID and does not read the employee combo, so
    ''' this handler only rebuilds the project list.
    ''' </summary>
    Private Sub cboEmployee_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            wp_FillCboProject()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' wp_FillCboWork reads cboProject.SelectedValue, so the work list always follows the project
    ''' the user has just committed.
    ''' </summary>
    Private Sub cboProject_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProject.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillCboWork()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' The Catch handles every exception, so this line runs after both success and failure.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddExpense.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' StaticID 0 is the value the add handlers pass, while the edit handler passes the
            ' selected row's ExDStaticID.
            Dim fExpDet As New frmExpenseDetails

            fExpDet.StaticID = 0
            fExpDet.ExpenseDetail = odt_ExpDetail
            fExpDet.ShowDialog()

            ' ShowDialog blocks until the dialog closes, so the total is recalculated afterwards
            ' whether the user saved or cancelled.
            Call wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnEditExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditExpense.Click
        ' The dialog is created before the row check, but it is shown only when the grid has rows.
        Dim fExpDet As New frmExpenseDetails
        Try
            ' The wait cursor is set only in the Else branch, so the early Exit Sub, which skips
            ' the cursor reset, still leaves the arrow cursor in place.
            If grdExpDetails.RowCount = 0 Then
                MsgBox("Please select a record to edit", vbExclamation, "TimeTracker")
                Exit Sub
            Else
                Me.Cursor = Cursors.WaitCursor
                ' CLng throws on a DBNull or non-numeric cell, and the Catch below reports it.
                fExpDet.StaticID = CLng(grdExpDetails.CurrentRow.Cells("ExDStaticID").Value)
                fExpDet.ExpenseDetail = odt_ExpDetail
                fExpDet.ShowDialog()

                Call wp_CalTotalAmount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteExpense.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Unlike the link, attachment and FTP deletes, this handler checks no row count and
            ' leaves all work to wp_DelExpDet.
            Call wp_DelExpDet()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLink.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim fExpLnk As New frmExpenseLink

            fExpLnk.StaticID = 0
            ' The link dialog gets odt_ExpLink, and nothing is recalculated after it closes.
            fExpLnk.ExpenseLink = odt_ExpLink
            fExpLnk.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim llng_StatticID As Int64

            ' CurrentRow is read only when rows exist, which keeps the cell lookup below from
            ' running on an empty grid.
            If grdExpLink.RowCount = 0 Then
                MsgBox("Please select a record to delete", vbExclamation, "TimeTracker")
            Else
                llng_StatticID = CLng(grdExpLink.CurrentRow.Cells("ExLnkStaticID").Value)
                ' Rows.Find searches the table's primary key. A table without one throws, and an
                ' ID that isn't found returns Nothing, so the indexer throws. The Catch reports
                ' either case.
                odt_ExpLink.Rows.Find(llng_StatticID)("IsDeleted") = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLink.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With an empty grid the click does nothing and shows no message.
            If grdExpLink.RowCount > 0 Then wp_ViewLinkFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAtt.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdExpAttchment.RowCount > 0 Then wp_ViewAttFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAtt.Click
        Me.Cursor = Cursors.WaitCursor
        Dim DMSPath As String = ""
        Try

            ' When DMS is disabled, DMSPath keeps its initial value, so the dialog opens only if
            ' that value names an existing directory.
            If BasCommon.DMSEnable Then
                DMSPath = BasCommon.DMSPath
            End If

            ' Directory.Exists is False for a missing directory, a path that names a file, or a
            ' path the process can't access, and each case shows this message.
            If Not (Directory.Exists(DMSPath)) Then
                MsgBox("Please select DMS Path, contact your system administrator", vbExclamation, "TimeTracker")
            Else

                Dim fExpAtt As New frmAttachmentExpense

                fExpAtt.StaticID = 0
                ' The attachment dialog gets odt_ExpAttmnt and StaticID 0, the same add pattern
                ' the other add buttons use.
                fExpAtt.ExpenseAttachment = odt_ExpAttmnt
                fExpAtt.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAtt.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim llng_StatticID As Int64

            If grdExpAttchment.RowCount = 0 Then
                MsgBox("Please select a record to delete", vbExclamation, "TimeTracker")
            Else
                llng_StatticID = CLng(grdExpAttchment.CurrentRow.Cells("ExAttStaticID").Value)
                ' This uses the same soft delete as links: the attachment row keeps its place in
                ' odt_ExpAttmnt with IsDeleted set to True.
                odt_ExpAttmnt.Rows.Find(llng_StatticID)("IsDeleted") = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The order is clear, check rights, read expID, retrieve, style the grids, set the toolbar,
    ''' and check rights again.
    ''' </summary>
    Private Sub grdExpense_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExpense.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try

            If grdExpense.RowCount > 0 Then
                Call wp_Clear()
                Call wp_CheckRightsOnGridClick()

                ' CellClick also fires on header cells (RowIndex -1), but the ID comes from
                ' CurrentRow, so a header click reloads the current expense.
                wl_ExpID = CLng(grdExpense.Item("expID", grdExpense.CurrentRow.Index).Value)

                Call wp_Retrieve()
                ' Styling addresses columns by position, so every grid must already have the
                ' columns it indexes, up to index 7 in grdExpDetails and grdFTP.
                Call wp_AddTblStyles()


                ' Toolbar item 2 is enabled only when wl_Status, as it stands after wp_Retrieve,
                ' is Submitted or Draft. The item is chosen by index, so reordering the toolbar
                ' changes which button this toggles.
                If wl_Status = cls_BL.enum_ExpenseSubmitStatusSubmitted Or wl_Status = cls_BL.enum_ExpenseSubmitStatusDraft Then
                    tsExpense.Items(2).Enabled = True
                Else
                    tsExpense.Items(2).Enabled = False
                End If
                ' This second rights check runs after the status toggle, so whatever it sets on
                ' the toolbar is applied last.
                Call wp_CheckRightsOnGridClick()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProject.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' ObjectForm.objfrmProject holds a single shared instance, so a second click focuses
            ' the open project form instead of creating another.
            If IsNothing(ObjectForm.objfrmProject) Then
                ObjectForm.objfrmProject = New frmProject()
                ObjectForm.objfrmProject.MdiParent = BasCommon.ow_Main

                ' Module 20 opens the project form in RequestMyExpense mode and module 37 in
                ' Expense mode. Other module IDs leave LoadProject at its default.
                Select Case wl_ModID
                    Case 20
                        ObjectForm.objfrmProject.LoadProject = E_LoadProject.RequestMyExpense
                    Case 37
                        ObjectForm.objfrmProject.LoadProject = E_LoadProject.Expense
                End Select

                ObjectForm.objfrmProject.Show()
            Else
                ObjectForm.objfrmProject.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefProject.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wp_FillCboProject resets SelectedIndex to -1, and a programmatic change does not
            ' raise SelectionChangeCommitted, so the work combo is not refilled until the user
            ' picks a project.
            Call wp_FillCboProject()
            cboProject.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWork.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' This uses the same single-instance pattern as the project button, through
            ' ObjectForm.objfrmWork, with the same module-to-mode mapping.
            If IsNothing(ObjectForm.objfrmWork) Then
                ObjectForm.objfrmWork = New frmWork()
                ObjectForm.objfrmWork.MdiParent = BasCommon.ow_Main

                Select Case wl_ModID
                    Case 20
                        ObjectForm.objfrmWork.LoadWork = E_LoadWork.RequestMyExpense
                    Case 37
                        ObjectForm.objfrmWork.LoadWork = E_LoadWork.Expense
                End Select

                ObjectForm.objfrmWork.Show()
            Else
                ObjectForm.objfrmWork.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefWork.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This refills the work combo for the project currently selected, which picks up works
            ' added in the work form.
            Call wp_FillCboWork()
            cboWork.Focus()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim fSource_ProjFTP As New frmFTPExpense

            fSource_ProjFTP.StaticID = 0
            ' The FTP dialog gets odt_FTP with StaticID 0.
            fSource_ProjFTP.ExpenseFTP = odt_FTP
            fSource_ProjFTP.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim llng_StatticID As Int64

            If grdFTP.RowCount = 0 Then
                MsgBox("Please select a record to delete", vbExclamation, "TimeTracker")
            Else
                llng_StatticID = CLng(grdFTP.CurrentRow.Cells("ExFTPStaticID").Value)
                ' FTP rows are soft-deleted by ExFTPStaticID, with the same Find behaviour on a
                ' missing key or ID as the link delete.
                odt_FTP.Rows.Find(llng_StatticID)("IsDeleted") = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnVieFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVieFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The FTP view runs only when grdFTP has rows.
            If grdFTP.RowCount > 0 Then wp_ViewFTP()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub cboTask_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTask.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The subtask combo is rebuilt on each committed task choice.
            Call wp_FillCboSubTask()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wp_Search and wp_Fill (Show All) both repopulate the expense list, so each handler
            ' just wraps one call in the cursor and message-box handling.
            Call wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            Call wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Functions/Subs"


    ''' <summary>
    ''' The project list is built from EmployeeProject assignments and directly owned projects for
    ''' ObjectForm.gl_EmpID, and a failure is reported here instead of reaching the caller.
    ''' </summary>
    Private Sub wp_FillCboProject()

        Try

            Dim str_Query As String
            Dim ldt_Project As DataTable

            ' The first part lists projects the employee is assigned to through EmployeeProject.
            ' The second lists projects whose empID is the employee. UNION keeps one row
            ' when a project matches both, and ORDER BY sorts the combined result. Because
            ' PMIsActive is filtered in WHERE, assignments with no matching Project row drop out
            ' despite the LEFT JOIN.
            str_Query = "SELECT EmployeeProject.PMID,Project.PMName FROM EmployeeProject " & _
                            " LEFT JOIN Project " & _
                            " ON EmployeeProject.PMID = Project.PMID" & _
                            " WHERE EmployeeProject.empID = " & ObjectForm.gl_EmpID & "" & _
                            " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                    " UNION " & _
                            " SELECT PMID,PMName FROM Project WHERE empID = " & ObjectForm.gl_EmpID & "" & _
                            " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                    " ORDER BY PMName"
            ' The combined result is bound as a DataTable, with PMName shown and PMID kept as the
            ' value.
            ldt_Project = clsDataStore.Access.FillStatement(str_Query)

            cboProject.DataSource = ldt_Project
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"

            ' Binding a non-empty DataSource selects the first item, so setting -1 leaves the
            ' combo blank until the user chooses. An empty list is left as it is.
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' The work combo is filled with the active works of the selected project. With nothing
    ''' selected, the query runs for PMID 0.
    ''' </summary>
    Private Sub wp_FillCboWork()
        Dim llng_PMID As Int64
        Dim str_Query As String
        Try

            ' Text is cleared first so an earlier work name does not stay visible if the new list
            ' is empty.
            cboWork.Text = ""
            If cboProject.SelectedValue = Nothing Then
                llng_PMID = 0
            Else
                ' For example, project PMID 12 gives WHERE Project.PMID = 12, which lists the
                ' active works attached to project 12.
                llng_PMID = CLng(cboProject.SelectedValue)
            End If

            ' The WHERE on Project.PMID drops works with no matching project, so the LEFT JOIN
            ' behaves like an inner join. No ORDER BY is used, so rows come back in database
            ' order.
            str_Query = "SELECT Work.WMID,Work.WMName FROM [Work]" & _
                        " LEFT JOIN  Project" & _
                        " ON Project.PMID = Work.PMID" & _
                        " WHERE Project.PMID = " & llng_PMID & "" & _
                        " AND WMIsActive = " & ClsValueParser.BooleanValue(True) & ""

            cboWork.DataSource = clsDataStore.Access.FillStatement(str_Query)
            cboWork.DisplayMember = "WMName"
            cboWork.ValueMember = "WMID"

            ' As with projects, the first bound item is deselected so that no work is chosen
            ' implicitly.
            If cboWork.Items.Count > 0 Then cboWork.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            str_Query = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Headers, widths, alignment and visibility are set by column position for the expense grid
    ''' and its four detail grids, so the column order of each bound table must match these indexes.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Dim dgView As DataGridView
        Try
            With grdExpense
                ' The first two columns of the expense list are hidden, and Date and Amount follow
                ' at positions 2 and 3.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 70
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Amount"
                .Columns(3).Width = 70
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Module 4 hides the Employee column, shrinks the grid and moves the search group
                ' to fixed pixel positions. Modules 37, 47 and 20 show column 4 as Employee. Any
                ' other module leaves column 4 as bound.
                Select Case wl_ModID
                    Case 4

                        .Columns(4).Visible = False
                        grdExpense.Size = New Size(387, 128)
                        grpsearch.Location = New Point(442, 111)

                    Case 37, 47, 20

                        .Columns(4).HeaderText = "Employee"
                        .Columns(4).Width = 110
                        .Columns(4).Resizable = DataGridViewTriState.True
                        .Columns(4).ReadOnly = True
                        .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                .Columns(5).HeaderText = "Notes"
                .Columns(5).Width = 130
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Status is column 6, so a bound expense table must have at least seven columns.
                .Columns(6).HeaderText = "Status"
                .Columns(6).Width = 97
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' dgView is only a shorter alias. Each grid's columns are changed directly through it.
            dgView = grdExpDetails
            With dgView
                ' Columns 0 to 3 of the detail grid, including ExDStaticID, which the edit button
                ' reads by name, stay hidden but remain readable.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Expense Type"
                .Columns(4).Width = 160
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Amount"
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Description"
                .Columns(6).Width = 120
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 7 is hidden, so the detail table must have eight columns or this line
                ' throws.
                .Columns(7).Visible = False
            End With
            dgView = Nothing

            dgView = grdExpLink
            With dgView
                .Columns(0).Visible = False '----ExLnkstaticID
                .Columns(1).Visible = False
                .Columns(2).Visible = False


                ' Only the link grid's path, name and notes columns are visible. Column 6 is
                ' hidden at the end.
                .Columns(3).HeaderText = "File Path"
                .Columns(3).Width = 130
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "File Name"
                .Columns(4).Width = 100
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes"
                .Columns(5).Width = 150
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).Visible = False
            End With
            dgView = Nothing

            dgView = grdExpAttchment
            With dgView
                ' The attachment grid shows only File Name and Notes. The ID used by delete stays
                ' readable from the hidden column.
                .Columns(0).Visible = False '----ExAttStaticID
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False


                .Columns(4).HeaderText = "File Name"
                .Columns(4).Width = 160
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes"
                .Columns(5).Width = 220
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).Visible = False

            End With
            dgView = Nothing

            dgView = grdFTP
            With dgView
                ' The FTP grid hides columns 0 to 3 and 6 to 7, leaving File Name and Notes
                ' visible.
                .Columns(0).Visible = False  '----ExFTPStaticiD
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "File Name"
                .Columns(4).Width = 200
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes"
                .Columns(5).Width = 180
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(6).Visible = False
                .Columns(7).Visible = False

            End With
            dgView = Nothing

        Catch ex As Exception
            ' An indexing error in any grid stops styling at that point, so the grids after it
            ' keep their bound defaults.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
