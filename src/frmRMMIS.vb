''' <summary>
''' Summarises data for employees whose reporting manager is ObjectForm.gl_EmpID: timesheet hours by
''' project or by task, and expense amounts by expense type. On load it checks rights, builds a tree
''' whose leaf tags 1, 2 and 3 choose the report, and fills the employee combo. Selecting a leaf
''' refills the shared cboProject combo with projects, tasks or expense types. Show reads the
''' selected tag, builds SQL through ClsConditionBuilder from the two combos and two date pickers,
''' and runs it twice: odt_Table feeds the chart and the enlarge dialog, while a second copy feeds
''' the grid, gets percentages written into it and a bold Total row appended. The quick-date menu
''' only sets the pickers, so a new range takes effect on the next Show.
''' </summary>
Public Class frmRMMIS
    Implements IMaster

    ''' <summary>
    ''' Holds the SQL text built by wp_Query, reassigned at each step as the filtered base query,
    ''' the GROUP BY and HAVING tail and the optional Others part are joined together. The
    ''' combo-fill methods declare their own local ws_Query and leave this one alone.
    ''' </summary>
    Private ws_Query As String
    ''' <summary>
    ''' Passed to gp_CheckModuleRights with module number 51 during load; nothing else in the form
    ''' reads it.
    ''' </summary>
    Private wb_Export As Boolean

    ''' <summary>
    ''' Result of the most recent Show, without the Total row. The chart is bound to it, and
    ''' btnEnlarge hands this same table to frmMISEnlarge, so Enlarge shows whatever Show last
    ''' produced even if the tree selection has changed since.
    ''' </summary>
    Private odt_Table As New DataTable


    ''' <summary>
    ''' Clears the shared ObjectForm.objfrmRMMIS field once the form has closed.
    ''' </summary>
    Private Sub frmRMMIS_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ObjectForm.objfrmRMMIS = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The tree must be built before tvRMMIS.Nodes(0) is expanded. Any exception aborts the
    ''' remaining steps and is shown in a message box; the cursor is still restored because the
    ''' reset comes after the Try block.
    ''' </summary>
    Private Sub frmRMMIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckRightsOnLoad()
            wp_FillTreeView()
            ' Fills the employee combo once at load; unlike cboProject it is not refilled when the
            ' tree selection changes.
            wp_FillCboEmployee()
            tvRMMIS.Nodes(0).Expand()

            ' Picks the first entry only if the combo already holds items, because setting
            ' SelectedIndex 0 on an empty combo would throw.
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Retargets the single filter combo to the report under the new node: tag 1 loads projects, 2
    ''' loads tasks and 3 loads expense types, and the label is renamed to match. The root (tag 0)
    ''' and the category nodes (1000 and 2000) match no case, so the combo keeps its previous list.
    ''' </summary>
    Private Sub tvRMMIS_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvRMMIS.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim ws_tag As String
        Try
            ' If no node is selected, reading Tag throws a NullReferenceException, which the Catch
            ' turns into a message box.
            ws_tag = CStr(tvRMMIS.SelectedNode.Tag)
            ' The tag is a String compared against Integer cases, so VB compares them numerically;
            ' a tag of "1" matches Case 1.
            Select Case ws_tag
                Case 1
                    wp_FillCboProject()
                    lblProject.Text = "Project"
                Case 2
                    wp_FillCboTask()
                    lblProject.Text = "Task"
                Case 3
                    wp_FillCboExpType()
                    lblProject.Text = "Expense Type"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the report for the selected node through wp_SetFilterQuery and resets the cursor even
    ''' after an error.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Calls wp_Query only for the leaf tags 1, 2 and 3. Pressing Show with the root or a category
    ''' node selected leaves the chart and grid as they were.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Dim ws_tag As String
        Try
            ws_tag = CStr(tvRMMIS.SelectedNode.Tag)
            Select Case ws_tag
                Case 1
                    wp_Query()
                Case 2
                    wp_Query()
                Case 3
                    wp_Query()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds and runs the summary for the selected leaf. Each case has the same shape: a base
    ''' SELECT with a name column, Hours or Amount, and a placeholder % column of 0.01; filters
    ''' added through ClsConditionBuilder; GROUP BY with a HAVING on the reporting manager. When one
    ''' item is chosen in cboProject, a UNION ALL row named Others sums every other item. The result
    ''' feeds a chart table and a separate grid table that gets percentages and a Total row.
    ''' </summary>
    Private Sub wp_Query()

        Dim ws_tag As String
        Dim wn_Total As Double
        Dim wn_RowCount As Long
        Dim ws_MergeQuery As String = ""
        Dim ds_Type As New ClsConditionBuilder
        Dim odt_Table1 As New DataTable
        ' Bold version of the grid's own font, applied only to the Total row appended at the end.
        Dim ownewdatagridstyle As New DataGridViewCellStyle
        ownewdatagridstyle.Font = New Font(grdRMMIS.Font, FontStyle.Bold)
        Try

            ws_tag = CStr(tvRMMIS.SelectedNode.Tag)

            ' A new table for each run, so the chart and Enlarge are not given the previous run's
            ' table.
            odt_Table = New DataTable
            ' Sets only the heading above the grid; the query itself is chosen by the separate
            ' Select below.
            Select Case ws_tag
                Case 1
                    lblGrdName.Text = "Project Summary"
                Case 2
                    lblGrdName.Text = "Task Summary"
                Case 3
                    lblGrdName.Text = "Expense Summary"
            End Select

            Select Case ws_tag
                Case 1
                    ' Get Project wise data.
                    ws_Query = "SELECT Project.PMName AS [Project]," & _
                                "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                "FROM ((TimesheetDetail " & _
                                " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID)" & _
                                " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID) " & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID "

                    ' The builder starts from the unfiltered SELECT and collects its conditions
                    ' before GetQuery is called, which is why GROUP BY and HAVING are appended
                    ' only after GetQuery.
                    ds_Type.BaseQuery = ws_Query

                    If Not (cboProject.SelectedValue) Then
                        ' A value of 0 is the <<All>> entry added by wp_FillCboProject and adds no
                        ' condition; any other value limits rows to that PMID.
                        If cboProject.SelectedValue <> 0 Then ds_Type.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                    End If

                    If Not (cboEmployee.SelectedValue) Then
                        ' Same rule for the employee combo: 0 means every employee listed under
                        ' this manager, otherwise one empID.
                        If cboEmployee.SelectedValue <> 0 Then ds_Type.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                    End If

                    ' Date filter choices: only From checked matches that single day, both checked
                    ' gives an inclusive range from From to To, only To checked matches that
                    ' single day, and neither checked adds no date condition.
                    If dtpFromDate.Checked And Not dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    If dtpFromDate.Checked And dtpToDate.Checked Then
                        ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If Not dtpFromDate.Checked And dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                    ws_Query = ds_Type.GetQuery

                    ' Grouping also by empReportingMngr_empID lets HAVING keep only groups whose
                    ' employees report to ObjectForm.gl_EmpID. Grouping by PMID as well as PMName
                    ' keeps two projects with the same name as separate rows.
                    ws_Query = ws_Query + " GROUP BY TimesheetDetail.PMID,Project.PMName,Employee.empReportingMngr_empID " & _
                                " HAVING Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""

                    ' The Others row is added only when a specific project is chosen; with <<All>>
                    ' every project already has its own row.
                    If cboProject.SelectedValue <> 0 Then
                        ' A fresh builder, so the main query's conditions, including the Equals on
                        ' the chosen project, do not carry into the Others part.
                        ds_Type = New ClsConditionBuilder

                        ' The manager restriction sits in a WHERE here because this part has no
                        ' GROUP BY. The leading UNION ALL lets the string be appended straight
                        ' onto the main query text.
                        ws_MergeQuery = " UNION ALL " & _
                                 " SELECT 'Others' AS [Project]," & _
                                "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                "FROM ((TimesheetDetail " & _
                                " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID)" & _
                                " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID) " & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
                                " WHERE Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""


                        ds_Type.BaseQuery = ws_MergeQuery
                        ' NotEquals on the chosen project turns this into the sum for all other
                        ' projects. For example, with 40 hours on the chosen project and 60 on the
                        ' rest, the result has a row of 40 and an Others row of 60.
                        ds_Type.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)

                        ' The employee and date conditions repeat those of the main query, so both
                        ' rows cover the same employees and period.
                        If Not (cboEmployee.SelectedValue) Then
                            If cboEmployee.SelectedValue <> 0 Then ds_Type.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If

                        If dtpFromDate.Checked And Not dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        If dtpFromDate.Checked And dtpToDate.Checked Then
                            ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        ws_MergeQuery = ds_Type.GetQuery
                    End If



                    ' When no project is chosen, ws_MergeQuery is still the empty string it was
                    ' declared with, so the query text is unchanged.
                    ws_Query = ws_Query & ws_MergeQuery

                    ' The same SQL fills two tables. odt_Table stays as returned and feeds the
                    ' chart and Enlarge, while odt_Table1 is bound to the grid and later receives
                    ' the Total row, which keeps that row out of the chart.
                    Call clsDataStore.Access.FillStatement(ws_Query, odt_Table)

                    Call clsDataStore.Access.FillStatement(ws_Query, odt_Table1)

                    ' The grid is bound before the loop below, so its rows exist to receive the
                    ' computed percentages.
                    grdRMMIS.DataSource = odt_Table1

                    If odt_Table.Rows.Count > 0 Then

                        ' Compute returns DBNull when no Hours value is non-null, so the total
                        ' falls back to 0.
                        wn_Total = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucRMMIS.DataSource = odt_Table

                        ' A zero total would make every percentage a division by zero, so the
                        ' chart and grid are cleared instead.
                        If wn_Total <> 0 Then

                            ' Column 1 is Hours and column 2 is the placeholder %, replaced with
                            ' the row's share of the total rounded to two places. With 30 and 10
                            ' hours the total is 40 and the rows read 75 and 25.
                            For Each grd_row As DataGridViewRow In grdRMMIS.Rows
                                ' A row whose hours are null shows 0 instead of DBNull, so the
                                ' division below has a number.
                                If IsDBNull(grd_row.Cells(1).Value) Then grd_row.Cells(1).Value = 0
                                grd_row.Cells(2).Value = Math.Round((grd_row.Cells(1).Value / wn_Total) * 100, 2)
                            Next

                            ' The Total row goes into the grid's table only. Its Hours is the
                            ' column sum computed on odt_Table1, and its % is fixed at 100 rather
                            ' than added up from the rounded shares.
                            Dim row As DataRow = odt_Table1.NewRow
                            row.Item("Hours") = odt_Table1.Compute("SUM(Hours)", "")
                            row.Item("Project") = "Total"
                            row.Item("%") = "100"
                            odt_Table1.Rows.Add(row)

                            ' Index of the last grid row, the Total row just added, which gets the
                            ' bold style.
                            wn_RowCount = grdRMMIS.RowCount - 1

                            grdRMMIS.Rows(wn_RowCount).DefaultCellStyle = ownewdatagridstyle
                        Else
                            ucRMMIS.DataSource = Nothing
                            grdRMMIS.DataSource = Nothing
                            ucRMMIS.EmptyChartText = "Data not available"
                        End If

                    Else
                        ' No rows came back for the chosen filters, so both controls are emptied
                        ' and the chart shows its empty text.
                        ucRMMIS.DataSource = Nothing
                        grdRMMIS.DataSource = Nothing
                        ucRMMIS.EmptyChartText = "Data not available"
                    End If
                ' Mirrors the project case, with Task and TimesheetDetail.tsID in place of Project
                ' and PMID. After a tree selection of tag 2, cboProject holds task IDs, so its
                ' value is compared with tsID.
                Case 2
                    'Query to Fill chart Task Wise

                    ws_Query = "SELECT Task.tsName AS [Task]," & _
                               "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                               " FROM ((TimesheetDetail " & _
                               " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID) " & _
                               " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID"

                    ds_Type.BaseQuery = ws_Query

                    If Not (cboProject.SelectedValue) Then
                        If cboProject.SelectedValue <> 0 Then ds_Type.Add("TimesheetDetail.tsID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                    End If

                    If Not (cboEmployee.SelectedValue) Then
                        If cboEmployee.SelectedValue <> 0 Then ds_Type.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                    End If

                    If dtpFromDate.Checked And Not dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    If dtpFromDate.Checked And dtpToDate.Checked Then
                        ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If Not dtpFromDate.Checked And dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                    ws_Query = ds_Type.GetQuery

                    ' Grouping by tsID as well as tsName keeps same-named tasks apart, and the
                    ' HAVING applies the same manager restriction as the project case.
                    ws_Query = ws_Query + " GROUP BY TimesheetDetail.tsID,Task.tsName,Employee.empReportingMngr_empID " & _
                                " HAVING Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""

                    ' Adds the Others row for all tasks other than the chosen one, under the same
                    ' employee and date filters.
                    If cboProject.SelectedValue <> 0 Then
                        ds_Type = New ClsConditionBuilder

                        ws_MergeQuery = " UNION ALL " & _
                                " SELECT 'Others' AS [Task]," & _
                                "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                " FROM ((TimesheetDetail " & _
                                " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID) " & _
                                " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID" & _
                                " WHERE Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""

                        ds_Type.BaseQuery = ws_MergeQuery
                        ds_Type.Add("TimesheetDetail.tsID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)

                        If Not (cboEmployee.SelectedValue) Then
                            If cboEmployee.SelectedValue <> 0 Then ds_Type.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If


                        If dtpFromDate.Checked And Not dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        If dtpFromDate.Checked And dtpToDate.Checked Then
                            ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then ds_Type.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        ws_MergeQuery = ds_Type.GetQuery
                    End If

                    ws_Query = ws_Query & ws_MergeQuery
                    Call clsDataStore.Access.FillStatement(ws_Query, odt_Table)

                    Call clsDataStore.Access.FillStatement(ws_Query, odt_Table1)

                    ' As in the project case, only odt_Table1 is shown in the grid and receives
                    ' the Total row.
                    grdRMMIS.DataSource = odt_Table1

                    If odt_Table.Rows.Count > 0 Then

                        wn_Total = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucRMMIS.DataSource = odt_Table


                        If wn_Total <> 0 Then
                            For Each grd_row As DataGridViewRow In grdRMMIS.Rows
                                If IsDBNull(grd_row.Cells(1).Value) Then grd_row.Cells(1).Value = 0
                                grd_row.Cells(2).Value = Math.Round((grd_row.Cells(1).Value / wn_Total) * 100, 2)
                            Next

                            Dim row As DataRow = odt_Table1.NewRow
                            row.Item("Hours") = odt_Table1.Compute("SUM(Hours)", "")
                            row.Item("Task") = "Total"
                            row.Item("%") = "100"
                            odt_Table1.Rows.Add(row)

                            wn_RowCount = grdRMMIS.RowCount - 1

                            grdRMMIS.Rows(wn_RowCount).DefaultCellStyle = ownewdatagridstyle
                        Else
                            ucRMMIS.DataSource = Nothing
                            grdRMMIS.DataSource = Nothing
                            ucRMMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucRMMIS.DataSource = Nothing
                        grdRMMIS.DataSource = Nothing
                        ucRMMIS.EmptyChartText = "Data not available"
                    End If

                ' Sums ExpenseDetail.exdAmount per expense type taken from usrChild and filters
                ' dates on Expense.expDate. The value column is named Amount, so Compute, the
                ' percentage loop and the Total row all refer to Amount, and cboProject holds
                ' usrcID values here.
                Case 3
                    'Query to Expense Type Wise

                    ws_Query = "SELECT usrChild.usrcName AS [Expense Type], " & _
                               "SUM(exdAmount) AS [Amount], 0.01 AS [%]" & _
                               " FROM ((ExpenseDetail " & _
                               " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID)" & _
                               " LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)" & _
                               " LEFT JOIN Employee ON Expense.empID = Employee.empID"

                    ds_Type.BaseQuery = ws_Query

                    If Not (cboProject.SelectedValue) Then
                        If cboProject.SelectedValue <> 0 Then ds_Type.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                    End If

                    If Not (cboEmployee.SelectedValue) Then
                        If cboEmployee.SelectedValue <> 0 Then ds_Type.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                    End If

                    If dtpFromDate.Checked And Not dtpToDate.Checked Then ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    If dtpFromDate.Checked And dtpToDate.Checked Then
                        ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If Not dtpFromDate.Checked And dtpToDate.Checked Then ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                    ws_Query = ds_Type.GetQuery

                    ' Grouped by usrcName alone, so two expense types sharing a name come out as
                    ' one row.
                    ws_Query = ws_Query + " GROUP BY usrChild.usrcName,Employee.empReportingMngr_empID " & _
                               " HAVING Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""

                    If cboProject.SelectedValue <> 0 Then
                        ds_Type = New ClsConditionBuilder

                        ws_MergeQuery = " UNION ALL " & _
                                " SELECT 'Others' AS [Expense Type], " & _
                                "SUM(exdAmount) AS [Amount], 0.01 AS [%]" & _
                                " FROM ((ExpenseDetail " & _
                                " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID)" & _
                                " LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)" & _
                                " LEFT JOIN Employee ON Expense.empID = Employee.empID " & _
                                " WHERE Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""

                        ds_Type.BaseQuery = ws_MergeQuery
                        ' NotEquals on usrcID makes the Others row the amount for every other
                        ' expense type.
                        ds_Type.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)

                        If Not (cboEmployee.SelectedValue) Then
                            If cboEmployee.SelectedValue <> 0 Then ds_Type.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If


                        If dtpFromDate.Checked And Not dtpToDate.Checked Then ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        If dtpFromDate.Checked And dtpToDate.Checked Then
                            ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then ds_Type.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        ws_MergeQuery = ds_Type.GetQuery
                    End If


                    ws_Query = ws_Query & ws_MergeQuery

                    Call clsDataStore.Access.FillStatement(ws_Query, odt_Table)

                    Call clsDataStore.Access.FillStatement(ws_Query, odt_Table1)

                    grdRMMIS.DataSource = odt_Table1

                    ' Unlike the other two cases, the total is computed before the row check; on
                    ' an empty result Compute yields DBNull and the total becomes 0.
                    wn_Total = IIf(IsDBNull(odt_Table.Compute("SUM(Amount)", "")), 0, odt_Table.Compute("SUM(Amount)", ""))


                    If odt_Table.Rows.Count > 0 Then

                        ucRMMIS.DataSource = odt_Table


                        If wn_Total <> 0 Then
                            ' Percentages are computed the same way as for hours: each Amount
                            ' divided by the total, times 100, rounded to two places.
                            For Each grd_row As DataGridViewRow In grdRMMIS.Rows
                                If IsDBNull(grd_row.Cells(1).Value) Then grd_row.Cells(1).Value = 0
                                grd_row.Cells(2).Value = Math.Round((grd_row.Cells(1).Value / wn_Total) * 100, 2)
                            Next

                            Dim row As DataRow = odt_Table1.NewRow
                            row.Item("Amount") = odt_Table1.Compute("SUM(Amount)", "")
                            row.Item("Expense Type") = "Total"
                            row.Item("%") = "100"
                            odt_Table1.Rows.Add(row)

                            wn_RowCount = grdRMMIS.RowCount - 1

                            grdRMMIS.Rows(wn_RowCount).DefaultCellStyle = ownewdatagridstyle
                        Else
                            ucRMMIS.DataSource = Nothing
                            grdRMMIS.DataSource = Nothing
                            ucRMMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucRMMIS.DataSource = Nothing
                        grdRMMIS.DataSource = Nothing
                        ucRMMIS.EmptyChartText = "Data not available"
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmMISEnlarge modally with the stored chart table, the selected node's tag and
    ''' LoadType "My", then disposes it after it closes. Only the root (tag 0) is refused; a
    ''' category node passes the check and sends whatever odt_Table holds.
    ''' </summary>
    Private Sub btnEnlarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnlarge.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ws_Tag As String = CStr(tvRMMIS.SelectedNode.Tag)
            If ws_Tag <> 0 Then
                Dim ofrmMISEnlarge As New frmMISEnlarge

                ofrmMISEnlarge.LoadType = "My"
                ofrmMISEnlarge.DataTable = odt_Table
                ofrmMISEnlarge.Tags = ws_Tag
                ofrmMISEnlarge.ShowDialog()
                ofrmMISEnlarge.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The chart raises this when its data cannot be charted. The handler replaces the message with
    ''' a centred, bold, dark-grey label at a fixed 12-point size, with best-fit sizing turned off
    ''' so the size is kept.
    ''' </summary>
    Private Sub ucRMMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucRMMIS.InvalidDataReceived
        Try
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Pops up the quick-date menu anchored to btnDates, 2 pixels right of and below the button's
    ''' top-left corner.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ocontrolpoint As New System.Drawing.Point
            ocontrolpoint.X = 2
            ocontrolpoint.Y = 2
            cmsQuickDates.Show(btnDates, ocontrolpoint)
            ocontrolpoint = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each quick-date item only fills the two pickers with the range the helper returns through
    ''' its two arguments; the report is rerun only when Show is pressed.
    ''' </summary>
    Private Sub tsmiThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wd_Date1, wd_Date2 As Date
        Try
            wp_GetCurrentWeekDate(wd_Date1, wd_Date2)
            dtpFromDate.Value = wd_Date1
            dtpToDate.Value = wd_Date2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The remaining quick-date items follow the same pattern, each with its own helper for the
    ''' previous week, this or last month, and this or last year.
    ''' </summary>
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wd_Date1, wd_Date2 As Date
        Try
            wp_GetLastWeekDate(wd_Date1, wd_Date2)
            dtpFromDate.Value = wd_Date1
            dtpToDate.Value = wd_Date2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wd_Date1, wd_Date2 As Date
        Try
            wp_GetThisMonthDate(wd_Date1, wd_Date2)
            dtpFromDate.Value = wd_Date1
            dtpToDate.Value = wd_Date2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wd_Date1, wd_Date2 As Date
        Try
            wp_GetLastMonthDate(wd_Date1, wd_Date2)
            dtpFromDate.Value = wd_Date1
            dtpToDate.Value = wd_Date2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wd_Date1, wd_Date2 As Date
        Try
            wp_GetThisYearDate(wd_Date1, wd_Date2)
            dtpFromDate.Value = wd_Date1
            dtpToDate.Value = wd_Date2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wd_Date1, wd_Date2 As Date
        Try
            wp_GetLastYearDate(wd_Date1, wd_Date2)

            dtpFromDate.Value = wd_Date1
            dtpToDate.Value = wd_Date2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Data Fill Function"

    ''' <summary>
    ''' Builds the tree: a root tagged 0, category nodes Timesheet tagged 1000 and Expense tagged
    ''' 2000, and leaves Project Summary 1, Task Summary 2 and Summary 3. Only the leaf tags 1 to 3
    ''' are acted on by the AfterSelect handler and wp_Query.
    ''' </summary>
    Private Sub wp_FillTreeView()
        Try
            Dim tnode_RMMIS As New TreeNode
            Dim tnode_Timesheet As TreeNode
            Dim tnode_Expense As TreeNode

            'Reporting Manager MIS
            tnode_RMMIS = tvRMMIS.Nodes.Add("RMMIS")
            tnode_RMMIS.Text = "Reporting Manager MIS"
            ' Tag 0 is the value btnEnlarge checks to refuse the root.
            tnode_RMMIS.Tag = 0

            ''''Timesheet Node
            tnode_Timesheet = New TreeNode
            tnode_Timesheet = tnode_RMMIS.Nodes.Add("Timesheet")
            tnode_Timesheet.Text = "Timesheet"
            tnode_Timesheet.Tag = 1000
            Dim tnode_ProjectSummary As New TreeNode
            tnode_ProjectSummary = tnode_Timesheet.Nodes.Add("ProjectSummary")
            tnode_ProjectSummary.Text = "Project Summary"
            tnode_ProjectSummary.Tag = 1
            Dim tnode_TaskSummary As New TreeNode
            tnode_TaskSummary = tnode_Timesheet.Nodes.Add("ProjectSummary")
            tnode_TaskSummary.Text = "Task Summary"
            tnode_TaskSummary.Tag = 2

            ''''Expense Node
            tnode_Expense = New TreeNode
            tnode_Expense = tnode_RMMIS.Nodes.Add("Expense")
            tnode_Expense.Text = "Expense"
            tnode_Expense.Tag = 2000
            Dim tnode_ExpenseSummary As New TreeNode
            tnode_ProjectSummary = tnode_Expense.Nodes.Add("ExpenseSummary")
            tnode_ProjectSummary.Text = "Summary"
            tnode_ProjectSummary.Tag = 3

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists all projects plus a '0','&lt;&lt;All&gt;&gt;' row joined by UNION and sorted by name.
    ''' The 0 value is what wp_Query treats as no project filter, and ValueMember makes
    ''' SelectedValue return PMID.
    ''' </summary>
    Private Sub wp_FillCboProject()
        Try
            Dim ws_Query As String = "SELECT PMID,PMName FROM Project UNION  " & _
            "SELECT '0','<<All>>' FROM Project  ORDER BY PMName"

            ' This FillStatement call returns a table for binding, while wp_Query uses the form
            ' that fills a table passed in.
            cboProject.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Tasks come from EmployeeTask joined to Task, plus the same &lt;&lt;All&gt;&gt; row of value
    ''' 0. UNION rather than UNION ALL removes duplicate rows, so a task assigned to several
    ''' employees appears once.
    ''' </summary>
    Private Sub wp_FillCboTask()
        Try
            Dim ws_Query As String = "SELECT EmployeeTask.tsID, Task.tsName FROM" & _
                                     " EmployeeTask  LEFT JOIN Task ON EmployeeTask.tsID = Task.tsID UNION " & _
                                     " SELECT '0','<<All>>' FROM EmployeeTask" & _
                                      "  ORDER BY Task.tsName"

            cboProject.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboProject.DisplayMember = "tsName"
            cboProject.ValueMember = "tsID"
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Expense types are the usrChild rows whose usrpID is 4, plus the &lt;&lt;All&gt;&gt; row of
    ''' value 0; the IDs become the usrcID filter in the expense case of wp_Query.
    ''' </summary>
    Private Sub wp_FillCboExpType()
        Try
            Dim ws_Query As String = "SELECT usrChild.usrcID, usrChild.usrcName" & _
                                     " FROM usrChild WHERE usrpID = " & 4 & " UNION " & _
                                     " SELECT '0','<<All>>' " & _
                                     " FROM usrChild  ORDER BY usrChild.usrcName"

            cboProject.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboProject.DisplayMember = "usrcName"
            cboProject.ValueMember = "usrcID"
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Lists only employees whose empReportingMngr_empID equals ObjectForm.gl_EmpID, plus
    ''' &lt;&lt;All&gt;&gt; with value 0, which wp_Query reads as all of them.
    ''' </summary>
    Private Sub wp_FillCboEmployee()
        Try
            Dim ws_Query As String = "SELECT empID,empName" & _
                                     " FROM Employee WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID & " UNION " & _
                                     " SELECT '0','<<All>>' " & _
                                     " FROM Employee  ORDER BY empName"

            cboEmployee.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            If cboEmployee.Items.Count > 0 Then cboEmployee.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Rights Function"

    ''' <summary>
    ''' A gl_ProfileID of -1 skips the check entirely; otherwise module number 51 is checked, with
    ''' wb_Export passed along.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Check rights on loading of this form.
            If ObjectForm.gl_ProfileID <> -1 Then

                '' RMMIS
                Call gp_CheckModuleRights(51, wb_Export)

                If Not wb_Export Then

                ElseIf wb_Export = True Then


                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub


#End Region

    Private Function IMaster_wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub IMaster_wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub IMaster_wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub IMaster_wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub IMaster_wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub IMaster_wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub IMaster_wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

End Class
