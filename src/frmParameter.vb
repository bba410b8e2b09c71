''' <summary>
''' Maintains usrChild parameter records, each tied to a type from usrParent, through a grid, a type
''' combo, a name box and an active check box. The grid lists parameters joined to their type.
''' Clicking a row stores its usrcID in wl_ParaID and loads that record into the editors. Save
''' inserts when wl_ParaID is 0 and updates that row otherwise, so wl_ParaID is the shared state
''' every action depends on, and wp_Clear puts it back to 0. The rights flags are passed to
''' gp_CheckModuleRights on load and on clear, and they decide which toolstrip items are enabled.
''' </summary>
Public Class frmParameter
    Implements IMaster

    ''' <summary>
    ''' usrcID of the record being edited, taken from the hidden first grid column; 0 means no
    ''' record is selected and Save will insert.
    ''' </summary>
    Dim wl_ParaID As Long
    ''' <summary>
    ''' Rights flags passed to gp_CheckModuleRights, then read by both rights procedures to enable
    ''' or disable toolstrip items.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Modify As Boolean
    Dim wb_Delete As Boolean

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            ' Deselecting the grid row keeps the grid in step with wl_ParaID, which wp_Clear has
            ' just reset to 0.
            grdParameter.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If Me.wf_Isvalid Then
                ' A grid click sets a nonzero wl_ParaID, so a nonzero value means editing an
                ' existing row and 0 means a new record.
                If wl_ParaID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' wp_Add and wp_Edit rethrow their errors, so a failed save jumps to the Catch
                ' below and skips this refresh and clear, leaving the typed values on screen.
                wp_Fill()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            wp_Delete()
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

    ''' <summary>
    ''' This Function checks whether the value present on the screen is valid or not
    ''' e.g. If Mandatory field is left Empty then False is Returns
    ''' In Case of data is valid it returns true
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        ' Both checks always run, so every missing field gets its error icon at once; when both
        ' fail, focus ends on txtParaName because it is set last.
        Try
            'Default value of function
            wf_Isvalid = True

            ' The combos are left at SelectedIndex -1 after binding, so SelectedValue stays
            ' Nothing until the user picks a type.
            If IsNothing(cboType.SelectedValue) Then
                wf_Isvalid = False
                epParameter.SetError(cboType, "Please select Parameter Type")
                cboType.Focus()
            Else
                epParameter.SetError(cboType, "")
            End If

            ' Trim makes a name of only spaces count as empty.
            If Trim(txtParaName.Text) = "" Then
                wf_Isvalid = False
                epParameter.SetError(txtParaName, "Please enter Parameter Name")
                txtParaName.Focus()
            Else
                epParameter.SetError(txtParaName, "")
            End If

            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ls_Insert As String
        Dim ls_Parameter As String
        Dim ls_ParameterType As String

        Try
            If IsNothing(cboType.SelectedValue) Then
                ' With no type picked the string "0" is inserted as usrpID.
                ls_ParameterType = 0
            Else
                ls_ParameterType = cboType.SelectedValue
            End If

            If txtParaName.Text = "" Then
                ls_Parameter = ""
            Else
                ' Doubling each apostrophe keeps the SQL literal closed, so O'Neil is written as
                ' O''Neil and stored as O'Neil.
                ls_Parameter = Trim(txtParaName.Text.Replace("'", "''"))
            End If

            ' CheckState is concatenated as its numeric value, so a checked box stores 1 and an
            ' unchecked one stores 0.
            ls_Insert = "INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) VALUES ('" & ls_ParameterType & "','" & ls_Parameter & "','" & chkIsActive.CheckState & "')"
            clsDataStore.Access.InsertStatement(ls_Insert)

            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ' Rethrown so btnSave_Click shows the message and skips its refresh and clear.
            Throw
        Finally
            ls_Insert = Nothing
            ls_ParameterType = Nothing
            ls_Parameter = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Resetting to 0 makes the next Save an insert and makes Delete ask for a selection.
            wl_ParaID = 0
            epParameter.SetError(cboType, "")
            epParameter.SetError(txtParaName, "")
            ' Re-enabled because a grid click disables the type combo while a record is being
            ' edited.
            cboType.Enabled = True
            txtParaName.Text = ""
            lblPara.Text = ""
            cboType.Text = ""
            cboType.SelectedIndex = -1
            cboType.Focus()
            chkIsActive.CheckState = CheckState.Checked
            ' Reapplies the profile rights, undoing any toolstrip change made by
            ' wp_CheckRightsOnGridClick.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim ls_Delete As String
        Dim coll As New Collection

        Try
            ' wl_ParaID is 0 after load, after New and after every save or delete, so a row must
            ' be clicked first.
            If wl_ParaID = 0 Then
                MsgBox("Please select a Parameter to Delete", MsgBoxStyle.Exclamation, "About to delete")
            Else
                If MessageBox.Show("Are you sure you want to Delete this Parameter ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' These count queries cover the Work, ExpenseDetail and Employee columns that
                    ' hold a usrcID; the delete runs only when CanDeleteStatements approves the
                    ' whole collection.
                    coll.Add("SELECT COUNT(1) FROM [Work] WHERE WMType_usrcID = " & wl_ParaID)
                    coll.Add("SELECT COUNT(1) FROM ExpenseDetail WHERE exdType_usrcID = " & wl_ParaID)
                    coll.Add("SELECT COUNT(1) FROM Employee WHERE empDesig_usrcID = " & wl_ParaID)


                    If clsDataStore.Access.CanDeleteStatements(coll) Then
                        ls_Delete = "DELETE FROM usrChild WHERE usrcID = " & wl_ParaID
                        clsDataStore.Access.DeleteStatement(ls_Delete)

                        ' Clearing resets wl_ParaID so the removed row is no longer the current
                        ' record before the grid is refilled.
                        wp_Clear()
                        wp_Fill()
                        MsgBox("Data Deleted Succesfully", MsgBoxStyle.Information, "TimeTracker")
                    Else
                        MsgBox("Parameter cannot be deleted  " + vbNewLine + _
                          "Parameter already used in Work/Employee/Expense", MsgBoxStyle.Critical, "TimeTracker")
                    End If
                Else
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            coll = Nothing
        End Try
    End Sub
   
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ls_Update As String
        Dim ls_Data As String

        Try
            If txtParaName.Text = "" Then
                ls_Data = ""
            Else
                ls_Data = Trim(txtParaName.Text.Replace("'", "''"))
            End If

            ' Only the name and active flag are updated; the type is never changed here, which
            ' matches the combo being disabled after a grid click.
            ls_Update = "UPDATE usrChild SET usrcName='" & ls_Data & "', usrcIsActive = '" & chkIsActive.CheckState & "'" & " WHERE usrcID=" & wl_ParaID
            clsDataStore.Access.UpdateStatement(ls_Update)

            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            Throw
        Finally
            ls_Update = Nothing
            ls_Data = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_Fill As String
        Try
            ' The inner join omits any usrChild row whose usrpID has no matching usrParent row, so
            ' such parameters never reach the grid.
            ls_Fill = "SELECT usrChild.usrcID, usrParent.usrpName, usrChild.usrcName FROM usrChild INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpID " & _
                      "ORDER BY usrpName"
            ' The grid relies on the column order usrcID, usrpName, usrcName, which
            ' wp_AddTableStyles and the CellClick handler both depend on.
            grdParameter.DataSource = clsDataStore.Access.FillStatement(ls_Fill)
            wp_AddTableStyles()

            ls_Fill = "SELECT usrpID,usrpName FROM usrParent ORDER BY usrpName"
            cboType.DataSource = clsDataStore.Access.FillStatement(ls_Fill)
            cboType.DisplayMember = "usrpName"
            cboType.ValueMember = "usrpID"
            ' Binding a DataSource selects the first item, so the selection is reset to -1 to
            ' leave no type chosen until the user picks one.
            If cboType.Items.Count > 0 Then
                cboType.SelectedIndex = -1
            End If

            ' The search combo gets its own DataTable, so choosing a type there does not move the
            ' editing combo.
            ls_Fill = "SELECT usrpID,usrpName FROM usrParent ORDER BY usrpName"
            CboPType_Search.DataSource = clsDataStore.Access.FillStatement(ls_Fill)
            CboPType_Search.DisplayMember = "usrpName"
            CboPType_Search.ValueMember = "usrpID"
            If CboPType_Search.Items.Count > 0 Then
                CboPType_Search.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Fill = ""
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_Retrieve As String
        Dim ldt_Retrieve As New DataTable

        Try
            ' wl_ParaID is numeric, so it is appended without quotes.
            ls_Retrieve = "SELECT * FROM usrChild WHERE usrcID = " & wl_ParaID
            clsDataStore.Access.FillStatement(ls_Retrieve, ldt_Retrieve)

            ' When no row comes back, the editors keep their previous values.
            If ldt_Retrieve.Rows.Count > 0 Then
                If ldt_Retrieve.Rows(0).IsNull("usrpID") Then
                    ' A null type maps to 0, which matches no usrpID the combo lists.
                    cboType.SelectedValue = 0
                Else
                    cboType.SelectedValue = ldt_Retrieve.Rows(0).Item("usrpID")
                End If

                If ldt_Retrieve.Rows(0).IsNull("usrcName") Then
                    txtParaName.Text = ""
                Else
                    txtParaName.Text = ldt_Retrieve.Rows(0).Item("usrcName")
                    ' Long names are shortened for the label only; a 25-character name shows its
                    ' first 15 characters plus "...", which is 18 characters, while a 20-character
                    ' name is shown whole.
                    If txtParaName.Text.Length > 20 Then
                        lblPara.Text = Mid(ldt_Retrieve.Rows(0).Item("usrcName"), 1, 15)
                        lblPara.Text = lblPara.Text & "..."
                    Else
                        lblPara.Text = ldt_Retrieve.Rows(0).Item("usrcName")
                    End If

                End If

                If ldt_Retrieve.Rows(0).IsNull("usrcIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    ' The stored value is converted implicitly to Boolean for the check box.
                    chkIsActive.Checked = ldt_Retrieve.Rows(0).Item("usrcIsActive")
                End If

            End If
            txtParaName.Focus()
            ' Selecting the whole name lets the user overwrite it by typing.
            txtParaName.SelectAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldt_Retrieve = Nothing
            ls_Retrieve = Nothing
        End Try
    End Sub

    Private Sub frmParameter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are applied before the data is loaded, so toolstrip items are already
            ' restricted when the grid appears.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub grdParameter_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdParameter.CellClick
        Try
            ' Runs before the row check, so the edit right is applied even when the grid is empty.
            wp_CheckRightsOnGridClick()
            If grdParameter.RowCount = 0 Then Exit Sub
            ' Column 0 is hidden but still holds usrcID, which becomes the record to edit or
            ' delete.
            wl_ParaID = CInt(grdParameter(0, grdParameter.CurrentRow.Index).Value)
            ' The type of an existing parameter cannot be changed, because wp_Edit never updates
            ' usrpID.
            cboType.Enabled = False
            wp_Retrieve()
            ' Clears error icons left from an earlier failed validation, since the loaded record
            ' fills both fields.
            epParameter.SetError(cboType, "")
            epParameter.SetError(txtParaName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmParameter_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears objfrmParameter so that variable no longer refers to this closed form.
            objfrmParameter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridParameter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_AddTableStyles()
        Try
            With grdParameter
                ' Hidden rather than removed because the CellClick handler still reads the ID from
                ' column 0.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Parameter Type"
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Parameter Name"
                .Columns(2).Width = 176
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    Private Sub wp_Search()
        Dim lc_Condition As New ClsConditionBuilder
        Dim ls_SQL As String
        Try
            'Base query
            ls_SQL = "SELECT usrChild.usrcID, usrParent.usrpName, usrChild.usrcName FROM usrChild INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpID "

            ' The condition builder appends its conditions to this join and returns the full query
            ' through GetQuery.
            lc_Condition.BaseQuery = ls_SQL
            'Add condition 
            If Not txtPName_Search.Text = "" Then
                ' Contains matches the text anywhere in the name; apostrophes are doubled as in
                ' wp_Add.
                lc_Condition.Add("usrChild.usrcName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtPName_Search.Text.Replace("'", "''"), Nothing, True)
            End If

            ' The type filter is added in both branches whenever a type is picked, so it applies
            ' with or without a name; entering "ab" and picking a type adds both conditions.
            If txtPName_Search.Text = "" And Not IsNothing(CboPType_Search.SelectedValue) Then
                lc_Condition.Add("usrparent.usrpId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, CboPType_Search.SelectedValue, Nothing, True)
            ElseIf Not txtPName_Search.Text = "" And Not IsNothing(CboPType_Search.SelectedValue) Then
                lc_Condition.Add("usrparent.usrpId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, CboPType_Search.SelectedValue, Nothing, True)
            End If

            ' ORDER BY is appended after the built query so it follows any conditions.
            ls_SQL = lc_Condition.GetQuery & " ORDER BY usrpName "

            wp_FillSearchData(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_FillSearchData(ByVal ls_SQL)

        Dim ldt_Search As DataTable
        Try
            ldt_Search = clsDataStore.Access.FillStatement(ls_SQL)

            grdParameter.DataSource = ldt_Search
            ' Every new DataSource rebuilds the grid columns, so the column styles must be applied
            ' again after each rebinding.
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    Private Sub wp_CheckRightsOnLoad()
        Try
            ' With gl_ProfileID -1 none of the rights below are applied, and every toolstrip item
            ' keeps its current state.
            If Not gl_ProfileID = -1 Then
                gp_CheckModuleRights(12, wb_Add, wb_Modify, wb_Delete)

                If wb_Add = False Then
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True

                End If

                ' This block only reinforces the first one for item 2; with add True and modify
                ' False, neither branch runs and item 2 stays enabled from the block above.
                If wb_Modify = False And wb_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf wb_Modify = True And wb_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If

                If wb_Delete = False Then
                    TlStrip.Items(4).Enabled = False
                ElseIf wb_Delete = True Then
                    TlStrip.Items(4).Enabled = True

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Once a record is selected, item 2 follows the modify right alone, overriding the add-based
    ''' setting from load.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then
                If wb_Modify = True Then
                    TlStrip.Items(2).Enabled = True
                ElseIf wb_Modify = False Then
                    TlStrip.Items(2).Enabled = False
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds only the grid with the unfiltered list; the combos and search fields keep their
    ''' current values.
    ''' </summary>
    Private Sub wp_FillGridParameter()
        Try
            Dim ls_Fill As String
            ls_Fill = "SELECT usrChild.usrcID, usrParent.usrpName, usrChild.usrcName FROM usrChild INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpID " & _
                     "ORDER BY usrpName"
            grdParameter.DataSource = clsDataStore.Access.FillStatement(ls_Fill)
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


End Class
