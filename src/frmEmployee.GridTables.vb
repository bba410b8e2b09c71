' Event handlers and helpers for the employee form. The lookup combo boxes are reloaded from the
' database, and helper forms are opened once as MDI children of ow_Main. Leave rows are edited
' through modal dialogs that share odt_EmpLeave. wp_DataTable builds the in-memory DataTables for
' projects, tasks, adhoc projects, adhoc employees and leaves. Each table has an auto-increment
' static key and an IsDeleted flag whose default view hides flagged rows. wp_AddTableStyles
' addresses grid columns by position or by name, so it depends on the grids already being bound to
' tables with exactly those columns.
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " User Rights "

#Region " Designation "

    ''' <summary>
    ''' Reloads the designation list: active usrChild rows under parent 3, sorted by name. The
    ''' active-flag literal comes from ClsValueParser.BooleanValue(True) rather than a fixed value.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim ls_SQLStr As String
        Try
            ls_SQLStr = "SELECT usrcID,usrcName FROM usrChild " & _
                        "WHERE usrpID = 3 " & _
                        " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            ' If FillStatement throws, this assignment never happens, so the combo keeps its
            ' previous list and the Catch shows the message. After binding, the box shows usrcName
            ' and SelectedValue returns usrcID.
            Me.cboDesignation.DataSource = clsDataStore.Access.FillStatement(ls_SQLStr)
            Me.cboDesignation.DisplayMember = "usrcName"
            Me.cboDesignation.ValueMember = "usrcID"
            ' Binding auto-selects the first item; resetting to -1 leaves the box blank so the
            ' user must pick a designation explicitly. An empty result skips the reset.
            If (Me.cboDesignation.Items.Count > 0) Then Me.cboDesignation.SelectedIndex = -1
            cboDesignation.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the profile rights form only once. While objfrmProfileRights holds an instance, a
    ''' second click only focuses it instead of creating a duplicate MDI child.
    ''' </summary>
    Private Sub btnProfile_Click(sender As Object, e As EventArgs) Handles btnProfile.Click
        Try
            If IsNothing(objfrmProfileRights) = True Then
                objfrmProfileRights = New frmProfileRights
                objfrmProfileRights.MdiParent = ow_Main
                objfrmProfileRights.Show()
            Else : objfrmProfileRights.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Profile "

    ''' <summary>
    ''' Unlike the designation and leaving reason lists, profiles are loaded without an active
    ''' filter, so every Profile row appears, ordered by name.
    ''' </summary>
    Private Sub btnRefreshPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPro.Click
        Dim ls_SQLStr As String
        Try
            ls_SQLStr = "SELECT profID,profName FROM Profile ORDER BY profName"
            Me.cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_SQLStr)
            Me.cboProfile.DisplayMember = "profName"
            Me.cboProfile.ValueMember = "profID"

            ' Clears the automatic first selection so no profile is chosen until the user picks
            ' one.
            If (Me.cboProfile.Items.Count > 0) Then Me.cboProfile.SelectedIndex = -1
            cboProfile.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub


#End Region

#Region " Leaving Reason "

    ''' <summary>
    ''' Opens the parameter form preset to the leaving reason type. When the form is already open it
    ''' is only focused, and its type selection is left as the user last set it.
    ''' </summary>
    Private Sub btnLReason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLReason.Click
        Try
            If IsNothing(objfrmParameter) = True Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = ow_Main
                ' Show runs the form's Load before the next lines, so cboType is set and focus is
                ' moved on a form that has already loaded.
                objfrmParameter.Show()
                objfrmParameter.cboType.SelectedValue = eUserParent.LeavingReason '--Leaving Reason
                objfrmParameter.txtParaName.Focus()
            Else : objfrmParameter.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the designation refresh, but for usrChild parent 2, whose active rows fill
    ''' the leaving reason combo.
    ''' </summary>
    Private Sub btnResfresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResfresh.Click
        Dim ls_SQLStr As String
        Try
            ls_SQLStr = "SELECT usrcID,usrcName FROM usrChild " & _
                        "WHERE usrpID = 2 " & _
                        " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            Me.cboLeavingReason.DataSource = clsDataStore.Access.FillStatement(ls_SQLStr)
            Me.cboLeavingReason.DisplayMember = "usrcName"
            Me.cboLeavingReason.ValueMember = "usrcID"
            ' Leaves the reason blank after reload; dtpLeaveDate_ValueChanged clears it the same
            ' way when the leave date is unchecked.
            If (Me.cboLeavingReason.Items.Count > 0) Then Me.cboLeavingReason.SelectedIndex = -1
            cboLeavingReason.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Leave Tab"

    ''' <summary>
    ''' Opens a modal leave dialog on the shared odt_EmpLeave table with StaticID 0. EmpLvStaticID
    ''' is seeded at 1, so 0 never matches an existing row; e.g. rows already added hold keys 1, 2,
    ''' 3.
    ''' </summary>
    Private Sub btnLeaveAdd_Click(sender As Object, e As EventArgs) Handles btnLeaveAdd.Click
        Dim o_EmpLeave As New frmEmpLeaves
        Try
            o_EmpLeave.StaticID = 0L
            o_EmpLeave.Leaves = odt_EmpLeave
            ' A form shown with ShowDialog is not disposed when it closes, hence the explicit
            ' Dispose once the dialog returns.
            o_EmpLeave.ShowDialog()
            o_EmpLeave.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Edits the leave under the grid's current row by passing its EmpLvStaticID and the same
    ''' shared table to a modal frmEmployeeLeave. An empty grid shows a prompt instead.
    ''' </summary>
    Private Sub btnLeaveEdit_Click(sender As Object, e As EventArgs) Handles btnLeaveEdit.Click
        Dim l_EmpLeave As New frmEmployeeLeave
        Try
            If (Me.grdLeave.RowCount > 0) Then
                ' EmpLvStaticID is hidden in the grid by wp_AddTableStyles but is still present in
                ' the row cells, so it can be read here as the row key.
                l_EmpLeave.StaticID = CLng(Me.grdLeave.CurrentRow.Cells("EmpLvStaticID").Value)
                l_EmpLeave.Leaves = odt_EmpLeave
                l_EmpLeave.ShowDialog()
                l_EmpLeave.Dispose()
            Else
                MsgBox(" Please select a record to edit.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "TimeTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is handled entirely by wp_DeleteEmpLeave; this handler only reports an exception it
    ''' raises.
    ''' </summary>
    Private Sub btnLeaveDelete_Click(sender As Object, e As EventArgs) Handles btnLeaveDelete.Click
        Try
            wp_DeleteEmpLeave()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Add Holiday "

    ''' <summary>
    ''' Shows the wait cursor while the holiday form is created or focused. The cursor is restored
    ''' after the Try block, so it resets even when an error is caught.
    ''' </summary>
    Private Sub btnAddHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddHoliday.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmHoliday) = True Then
                objfrmHoliday = New frmHoliday
                objfrmHoliday.MdiParent = ow_Main
                objfrmHoliday.Show()
            Else : objfrmHoliday.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active holidays only. With no ORDER BY, the list keeps whatever order the database
    ''' returns.
    ''' </summary>
    Private Sub btnRefreshHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshHoliday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQLStr As String
        Try
            ls_SQLStr = "SELECT hlID,hlName FROM Holiday WHERE hlIsActive = " & ClsValueParser.BooleanValue(True)
            Me.cboHldLst.DataSource = clsDataStore.Access.FillStatement(ls_SQLStr)
            Me.cboHldLst.DisplayMember = "hlName"
            Me.cboHldLst.ValueMember = "hlID"

            ' Clears the automatic first selection so no holiday is preselected.
            If (Me.cboHldLst.Items.Count > 0) Then Me.cboHldLst.SelectedIndex = -1
            cboHldLst.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Removes the highlight from the employee grid whenever this form loses focus.
    ''' </summary>
    Private Sub frmEmployee_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Try
            Me.grdEmployee.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#Region "User defining"

    ''' <summary>
    ''' The leave date picker's check state gates the leaving reason. Unchecking disables the combo
    ''' and clears its selection, so no reason is kept without a leave date.
    ''' </summary>
    Private Sub dtpLeaveDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpLeaveDate.ValueChanged
        Try
            Select Case Me.dtpLeaveDate.Checked
                Case True
                    Me.cboLeavingReason.Enabled = True
                Case False
                    Me.cboLeavingReason.Enabled = False
                    If (Me.cboLeavingReason.Items.Count > 0) Then Me.cboLeavingReason.SelectedIndex = -1
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one COUNT query for each of ten tables that reference this employee, and lets
    ''' CanDeleteStatements decide from them whether deletion is allowed. wl_EmpID is concatenated
    ''' into each query as a number.
    ''' </summary>
    Private Function wp_CheckCanDeleted() As Boolean
        Dim lcol_Collection As New Collection

        Try
            lcol_Collection.Add("SELECT COUNT(1) FROM Project WHERE empID  = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM AdhocEmployee WHERE empID  = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM AdhocProjectEmployee WHERE empID = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM EmployeeTask WHERE empID  = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM EmployeeProject WHERE empID = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM TimeSheet WHERE empID  = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM Expense WHERE empID = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM RequestLeave WHERE empID = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM SubmitExpense WHERE empID = " & wl_EmpID)
            lcol_Collection.Add("SELECT COUNT(1) FROM SubmitTimesheet WHERE empID = " & wl_EmpID)

            ' The helper's verdict is passed straight through as the result.
            If (clsDataStore.Access.CanDeleteStatements(lcol_Collection) = True) Then
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            ' The caption names the routine so a failure here is distinguishable from the generic
            ' messages elsewhere.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, " wp_CheckCanDelete() ")
        End Try
        ' Reached only after a caught exception, so any failure while checking counts as "cannot
        ' delete".
        Return False
    End Function

    ''' <summary>
    ''' Applies headers, widths and read-only settings to each grid and hides key columns. The first
    ''' four grids are styled by column position and the rest by column name, so the positional
    ''' blocks depend on the column order created in wp_DataTable. For example, grdEmployee shows
    ''' four columns whose widths add up to 145+198+108+100 = 551.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With Me.grdEmployee
                ' Column 0 holds the row key and is hidden; columns 1 to 4 are the visible name,
                ' address, mobile and email columns.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 145
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Address"
                .Columns(2).Width = 198
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Mobile No"
                .Columns(3).Width = 108
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Email ID"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' By wp_DataTable's order, positions 0–3 are ProStaticID, epID, EmpID and PMID, 4 is
            ' PMName and 5 is IsDeleted. Only the project name remains visible.
            With Me.grdEmpProject
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Project"
                .Columns(4).Width = 212
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
            End With

            ' Positions follow odt_Task: TskStaticID, ETID, EmpID and TSID are hidden, TSName at 4
            ' is shown and IsDeleted at 5 is hidden.
            With Me.grdEmpTask
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Task"
                .Columns(4).Width = 200
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
            End With

            ' Positions follow odt_AhcPro, leaving only PMName at 4 visible, here headed as the
            ' adhoc project name.
            With Me.grdAdProject
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Adhoc Project Name"
                .Columns(4).Width = 208
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
            End With

            ' Styled by name against odt_AhcEmp's columns; only EmpName is displayed.
            With Me.grdAEmployee
                .Columns("AhEmpStaticID").Visible = False
                .Columns("AhEmpID").Visible = False
                .Columns("AhEpReportingTo_EmpID").Visible = False
                .Columns("EmpID").Visible = False
                .Columns("EmpName").HeaderText = "Adhoc Employee Name"
                .Columns("EmpName").Width = 208
                .Columns("EmpName").Resizable = DataGridViewTriState.False
                .Columns("EmpName").ReadOnly = True
                .Columns("EmpName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("IsDeleted").Visible = False
            End With

            ' Styled by name against odt_EmpLeave; only the leave name and its day count remain
            ' visible.
            With Me.grdLeave
                .Columns("EmpLvStaticID").Visible = False
                .Columns("elvID").Visible = False
                .Columns("empID").Visible = False
                .Columns("lvID").Visible = False
                .Columns("lvName").HeaderText = "Leave Name"
                .Columns("lvName").Width = 150
                .Columns("lvName").Resizable = DataGridViewTriState.False
                .Columns("lvName").ReadOnly = True
                .Columns("lvName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("elvDays").HeaderText = "No of Days"
                .Columns("elvDays").Width = 100
                .Columns("elvDays").Resizable = DataGridViewTriState.False
                .Columns("elvDays").ReadOnly = True
                .Columns("elvDays").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("IsDeleted").Visible = False
            End With

            ' Only the project name is shown; PMID stays hidden.
            With Me.grdPMOf
                .Columns("PMID").Visible = False
                .Columns("PMName").HeaderText = "Project"
                .Columns("PMName").Width = 212
                .Columns("PMName").Resizable = DataGridViewTriState.False
                .Columns("PMName").ReadOnly = True
                .Columns("PMName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Creates five DataTables with the same shape. Each starts with a Long auto-increment primary
    ''' key seeded at 1, which identifies rows independently of database IDs. Long ID columns
    ''' default to 0, a name column and an IsDeleted flag follow, and each table is handed to its
    ''' fill routine right after it is built.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Project = New DataTable()
            odt_Project.Columns.Add.ColumnName = "ProStaticID"
            odt_Project.Columns("ProStaticID").DataType = GetType(Long)
            ' Making the static ID the primary key keeps it unique, so rows can be looked up by
            ' it.
            odt_Project.PrimaryKey = New DataColumn() {odt_Project.Columns("ProStaticID")}
            odt_Project.Columns("ProStaticID").AutoIncrement = True
            odt_Project.Columns("ProStaticID").AutoIncrementSeed = 1
            odt_Project.Columns.Add.ColumnName = "epID"
            ' Later columns are set up by index, so each index must match the order of the
            ' Columns.Add calls above it.
            odt_Project.Columns(1).DataType = GetType(Long)
            odt_Project.Columns(1).DefaultValue = 0

            odt_Project.Columns.Add.ColumnName = "EmpID"
            odt_Project.Columns(2).DataType = GetType(Long)
            odt_Project.Columns(2).DefaultValue = 0

            odt_Project.Columns.Add.ColumnName = "PMID"
            odt_Project.Columns(3).DataType = GetType(Long)
            odt_Project.Columns(3).DefaultValue = 0

            odt_Project.Columns.Add.ColumnName = "PMName"
            odt_Project.Columns(4).DataType = GetType(String)
            odt_Project.Columns(4).DefaultValue = ""


            odt_Project.Columns.Add.ColumnName = "IsDeleted"
            odt_Project.Columns(5).DataType = GetType(Boolean)
            odt_Project.Columns(5).DefaultValue = False

            ' Binds the finished project table to its grid before the next table is built.
            Call wp_FillProject()

            odt_Task = New DataTable()
            odt_Task.Columns.Add.ColumnName = "TskStaticID"
            odt_Task.Columns("TskStaticID").DataType = GetType(Long)
            ' Same key setup as the project table: unique Long keys starting at 1.
            odt_Task.PrimaryKey = New DataColumn() {odt_Task.Columns("TskStaticID")}
            odt_Task.Columns("TskStaticID").AutoIncrement = True
            odt_Task.Columns("TskStaticID").AutoIncrementSeed = 1
            odt_Task.Columns.Add.ColumnName = "ETID"
            odt_Task.Columns(1).DataType = GetType(Long)
            odt_Task.Columns(1).DefaultValue = 0

            odt_Task.Columns.Add.ColumnName = "EmpID"
            odt_Task.Columns(2).DataType = GetType(Long)
            odt_Task.Columns(2).DefaultValue = 0

            odt_Task.Columns.Add.ColumnName = "TSID"
            odt_Task.Columns(3).DataType = GetType(Long)
            odt_Task.Columns(3).DefaultValue = 0

            odt_Task.Columns.Add.ColumnName = "TSName"
            odt_Task.Columns(4).DataType = GetType(String)
            odt_Task.Columns(4).DefaultValue = 0

            odt_Task.Columns.Add.ColumnName = "IsDeleted"
            odt_Task.Columns(5).DataType = GetType(Boolean)
            odt_Task.Columns(5).DefaultValue = False

            ' Binds the task table to grdEmpTask with deleted rows filtered out.
            Call wp_FillTask()

            odt_AhcPro = New DataTable
            odt_AhcPro.Columns.Add.ColumnName = "AhProStaticID"
            odt_AhcPro.Columns("AhProStaticID").DataType = GetType(Long)
            ' Adhoc project rows get their own key sequence starting at 1, independent of the
            ' other tables.
            odt_AhcPro.PrimaryKey = New DataColumn() {odt_AhcPro.Columns("AhProStaticID")}
            odt_AhcPro.Columns("AhProStaticID").AutoIncrement = True
            odt_AhcPro.Columns("AhProStaticID").AutoIncrementSeed = 1
            odt_AhcPro.Columns.Add.ColumnName = "AhProID"
            odt_AhcPro.Columns(1).DataType = GetType(Long)
            odt_AhcPro.Columns(1).DefaultValue = 0

            odt_AhcPro.Columns.Add.ColumnName = "AhPrReportingTo_EmpID"
            odt_AhcPro.Columns(2).DataType = GetType(Long)
            odt_AhcPro.Columns(2).DefaultValue = 0

            odt_AhcPro.Columns.Add.ColumnName = "PMID"
            odt_AhcPro.Columns(3).DataType = GetType(Long)
            odt_AhcPro.Columns(3).DefaultValue = 0

            odt_AhcPro.Columns.Add.ColumnName = "PMName"
            odt_AhcPro.Columns(4).DataType = GetType(String)
            odt_AhcPro.Columns(4).DefaultValue = 0

            odt_AhcPro.Columns.Add.ColumnName = "IsDeleted"
            odt_AhcPro.Columns(5).DataType = GetType(Boolean)
            odt_AhcPro.Columns(5).DefaultValue = 0

            ' Binds the adhoc project table to grdAdProject.
            Call wp_FillAhcProject()

            odt_AhcEmp = New DataTable
            odt_AhcEmp.Columns.Add.ColumnName = "AhEmpStaticID"
            odt_AhcEmp.Columns("AhEmpStaticID").DataType = GetType(Long)
            ' Adhoc employee rows are keyed the same way, by AhEmpStaticID starting at 1.
            odt_AhcEmp.PrimaryKey = New DataColumn() {odt_AhcEmp.Columns("AhEmpStaticID")}
            odt_AhcEmp.Columns("AhEmpStaticID").AutoIncrement = True
            odt_AhcEmp.Columns("AhEmpStaticID").AutoIncrementSeed = 1
            odt_AhcEmp.Columns.Add.ColumnName = "AhEmpID"
            odt_AhcEmp.Columns(1).DataType = GetType(Long)
            odt_AhcEmp.Columns(1).DefaultValue = 0

            odt_AhcEmp.Columns.Add.ColumnName = "AhEpReportingTo_EmpID"
            odt_AhcEmp.Columns(2).DataType = GetType(Long)
            odt_AhcEmp.Columns(2).DefaultValue = 0

            odt_AhcEmp.Columns.Add.ColumnName = "EmpID"
            odt_AhcEmp.Columns(3).DataType = GetType(Long)
            odt_AhcEmp.Columns(3).DefaultValue = 0

            odt_AhcEmp.Columns.Add.ColumnName = "EmpName"
            odt_AhcEmp.Columns(4).DataType = GetType(String)
            odt_AhcEmp.Columns(4).DefaultValue = 0

            odt_AhcEmp.Columns.Add.ColumnName = "IsDeleted"
            odt_AhcEmp.Columns(5).DataType = GetType(Boolean)
            odt_AhcEmp.Columns(5).DefaultValue = 0

            wp_FillAhcTask()

            odt_EmpLeave = New DataTable()
            odt_EmpLeave.Columns.Add.ColumnName = "EmpLvStaticID"
            odt_EmpLeave.Columns("EmpLvStaticID").DataType = GetType(Long)
            ' EmpLvStaticID is the key that the leave dialogs receive as StaticID, so it must stay
            ' unique within odt_EmpLeave.
            odt_EmpLeave.PrimaryKey = New DataColumn() {odt_EmpLeave.Columns("EmpLvStaticID")}
            odt_EmpLeave.Columns("EmpLvStaticID").AutoIncrement = True
            odt_EmpLeave.Columns("EmpLvStaticID").AutoIncrementSeed = 1

            odt_EmpLeave.Columns.Add.ColumnName = "elvID"
            odt_EmpLeave.Columns("elvID").DataType = GetType(Long)
            odt_EmpLeave.Columns("elvID").DefaultValue = 0

            odt_EmpLeave.Columns.Add.ColumnName = "empID"
            odt_EmpLeave.Columns("empID").DataType = GetType(Long)
            odt_EmpLeave.Columns("empID").DefaultValue = 0

            odt_EmpLeave.Columns.Add.ColumnName = "lvID"
            odt_EmpLeave.Columns("lvID").DataType = GetType(Long)
            odt_EmpLeave.Columns("lvID").DefaultValue = 0

            odt_EmpLeave.Columns.Add.ColumnName = "lvName"
            odt_EmpLeave.Columns("lvName").DataType = GetType(String)
            odt_EmpLeave.Columns("lvName").DefaultValue = ""

            odt_EmpLeave.Columns.Add.ColumnName = "elvDays"
            ' Day counts are stored as Long, so only whole days can be held.
            odt_EmpLeave.Columns("elvDays").DataType = GetType(Long)
            odt_EmpLeave.Columns("elvDays").DefaultValue = 0

            odt_EmpLeave.Columns.Add.ColumnName = "IsDeleted"
            odt_EmpLeave.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_EmpLeave.Columns("IsDeleted").DefaultValue = 0

            ' Loads leave rows into the table that the add and edit dialogs share.
            wp_FillEmpLeave()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Binding a DataTable shows its DefaultView, so the filter set first makes rows flagged
    ''' IsDeleted drop out of the grid while they remain in the table.
    ''' </summary>
    Private Sub wp_FillProject()
        Try
            odt_Project.DefaultView.RowFilter = "IsDeleted = FALSE "
            grdEmpProject.DataSource = odt_Project
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step for tasks: soft-deleted task rows stay in odt_Task but are hidden
    ''' from grdEmpTask.
    ''' </summary>
    Private Sub wp_FillTask()
        Try
            odt_Task.DefaultView.RowFilter = "IsDeleted = FALSE "
            grdEmpTask.DataSource = odt_Task
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step for adhoc projects on grdAdProject.
    ''' </summary>
    Private Sub wp_FillAhcProject()
        Try
            odt_AhcPro.DefaultView.RowFilter = "IsDeleted = FALSE "
            grdAdProject.DataSource = odt_AhcPro
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
