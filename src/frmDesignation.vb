''' <summary>
''' Maintains the Designation table from one form: a grid lists the rows, a grid click loads one row
''' into the name and description boxes, and Save inserts or updates depending on which row is
''' selected. The shared field wl_DsgID holds that state. Zero means a new record; any other value
''' is the row picked in the grid, and retrieve, update and delete all use it. After a save or
''' delete the form clears its inputs and refills the grid. Each grid refill reapplies the column
''' styles, because the styles address columns 0 to 2 by position. Toolbar items are enabled from
''' the bw_ flags unless gl_ProfileID is -1.
''' </summary>
Public Class frmDesignation
    Implements IMaster

    ''' <summary>
    ''' Key of the designation being edited. 0 means no row is selected, so Save inserts and Delete
    ''' refuses to run.
    ''' </summary>
    Private wl_DsgID As Long
    ''' <summary>
    ''' Permission flags read by the rights checks to enable or disable toolbar items 0, 2 and 4.
    ''' </summary>
    Private bw_Add, bw_Modify, bw_Delete As Boolean

#Region "Interface Implementing Functions"

    ''' <summary>
    ''' Only the name is required. A blank or whitespace-only name puts an error marker beside the
    ''' box and returns False; otherwise the marker is cleared. If an exception occurs, a message is
    ''' shown and the function returns whatever value it held at that point.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            If Trim(txtDsgName.Text) = "" Then
                wf_Isvalid = False
                epDesignation.SetError(txtDsgName, "Please enter the Designation Name")
            Else
                epDesignation.SetError(txtDsgName, "")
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
        Dim ls_DsgName As String
        Dim ls_Description As String
        Dim ls_SQL As String
        Try
            If txtDsgName.Text = "" Then
                ls_DsgName = ""
            Else
                ' Single quotes are doubled so the text can sit inside a quoted SQL literal, e.g.
                ' O'Neil becomes O''Neil. Trim runs after the replace.
                ls_DsgName = Trim(txtDsgName.Text.Replace("'", "''"))
            End If

            If txtdsgDescription.Text = "" Then
                ls_Description = ""
            Else
                ls_Description = Trim(txtdsgDescription.Text.Replace("'", "''"))
            End If

            ' The statement is built by concatenation and supplies only the name and description
            ' columns, not dsgID.
            ls_SQL = "INSERT INTO Designation(dsgName,dsgDescription) " & _
                        " VALUES ('" & ls_DsgName & "','" & ls_Description & "')"
            clsDataStore.Access.InsertStatement(ls_SQL)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

        Catch ex As Exception
            ' Errors are rethrown so that btnSave_Click reports them and skips its
            ' clear-and-refill, keeping the user's input on screen.
            Throw
        Finally
            ls_SQL = Nothing
            ls_DsgName = Nothing
            ls_Description = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to new-record mode, so the next Save inserts. It also reapplies the
    ''' load-time toolbar rights, undoing any grid-click adjustment, and drops the grid selection.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            'Reset the dsgID to 0
            wl_DsgID = 0

            txtDsgName.Text = ""
            txtdsgDescription.Text = ""

            epDesignation.SetError(txtDsgName, "")
            txtDsgName.Focus()

            wp_CheckRightsOnLoad()
            grdDesignation.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ls_Description As String
        Dim ls_DsgName As String
        Dim ls_SQL As String
        Try
            If txtDsgName.Text = "" Then
                ls_DsgName = ""
            Else
                ls_DsgName = Trim(txtDsgName.Text.Replace("'", "''"))
            End If

            If txtdsgDescription.Text = "" Then
                ls_Description = ""
            Else
                ls_Description = Trim(txtdsgDescription.Text.Replace("'", "''"))
            End If

            ' The WHERE clause uses the wl_DsgID set by the last grid click. Text is escaped the
            ' same way as in wp_Add.
            ls_SQL = "UPDATE Designation SET dsgName = '" & ls_DsgName & "', dsgDescription = '" _
                            & ls_Description & "' WHERE dsgID = " & wl_DsgID
            clsDataStore.Access.UpdateStatement(ls_SQL)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

        Catch ex As Exception
            Throw
        Finally
            ls_SQL = Nothing
            ls_DsgName = Nothing
            ls_Description = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads every designation, sorted by name, into the grid, replacing any search result. The
    ''' styling that follows depends on the select list order dsgID, dsgName, dsgDescription.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT dsgID,dsgName,dsgDescription FROM Designation ORDER BY dsgName"
            grdDesignation.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_SQL As String
        Dim dt_Designation As New DataTable
        Try
            ' Reads the single row for wl_DsgID into a local table. If no row comes back, the text
            ' boxes keep their previous contents.
            ls_SQL = "SELECT * FROM Designation WHERE dsgID = " & wl_DsgID
            clsDataStore.Access.FillStatement(ls_SQL, dt_Designation)

            If dt_Designation.Rows.Count > 0 Then

                'Display Designation Name
                If dt_Designation.Rows(0).IsNull("dsgName") Then
                    txtDsgName.Text = ""
                Else
                    txtDsgName.Text = dt_Designation.Rows(0).Item("dsgName")
                End If

                'Display Description
                If dt_Designation.Rows(0).IsNull("dsgDescription") Then
                    txtdsgDescription.Text = ""
                Else
                    txtdsgDescription.Text = dt_Designation.Rows(0).Item("dsgDescription")
                End If

            End If

            ' The name is focused and selected so that typing replaces it at once.
            txtDsgName.Focus()
            txtDsgName.SelectAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
            dt_Designation = Nothing
        End Try
    End Sub
#End Region

#Region "Control and Form Events"

    ''' <summary>
    ''' Rights are applied before the grid is filled. wp_Fill already styles the columns, so the
    ''' next call repeats the same settings.
    ''' </summary>
    Private Sub frmDesignation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' Chooses insert when wl_DsgID is 0 and update otherwise. Clearing and then refilling
            ' shows the saved change in the grid and returns the form to new-record mode.
            If wf_Isvalid() Then
                If wl_DsgID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Clear()
                wp_Fill()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion needs a selected row and a Yes answer; every other path exits without changes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lc_Collection As New Collection
        Dim ls_SQL As String
        Try
            If wl_DsgID = 0 Then
                MsgBox("Please select the Designation to Delete", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            Else
                If MessageBox.Show("Are you sure you want to Delete this Designation ?", "About to Delete", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    'Check for the primary keys
                    lc_Collection.Add("SELECT COUNT(1) FROM Employee WHERE dsgID = " & wl_DsgID)

                    If clsDataStore.Access.CanDeleteStatements(lc_Collection) Then
                        ls_SQL = "DELETE FROM Designation WHERE dsgID = " & wl_DsgID
                        clsDataStore.Access.DeleteStatement(ls_SQL)

                        ' After a delete, clearing resets wl_DsgID so the removed key is not
                        ' reused by a later Save.
                        wp_Clear()
                        wp_Fill()
                    Else
                        MsgBox("Designation cannot be deleted " & vbCrLf & "Designation already used in Employee", MsgBoxStyle.Critical, "TimeTracker")
                        Exit Sub
                    End If

                Else
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lc_Collection = Nothing
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub grdDesignation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDesignation.CellClick
        Try
            ' The rights check runs before the empty-grid test, so item 2 follows the modify right
            ' even when the grid has no rows.
            wp_CheckRightsOnGridClick()
            If grdDesignation.RowCount = 0 Then
                Exit Sub
            End If

            ' Column 0 is the hidden dsgID. Storing it switches Save to update mode and tells
            ' wp_Retrieve which row to load.
            wl_DsgID = CInt(grdDesignation.Item(0, grdDesignation.CurrentRow.Index).Value)
            wp_Retrieve()
            epDesignation.SetError(txtDsgName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmDesignation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared objfrmDesignation reference when the form closes.
            objfrmDesignation = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' wp_search has its own error handling, so no Try block is needed here.
        wp_search()
    End Sub

    ''' <summary>
    ''' Clears any search filter by reloading the full, sorted list.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Columns are addressed by index, so any query bound to the grid must return dsgID, name and
    ''' description in that order. Column 0 is hidden but is still read by the grid click.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdDesignation
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 156
                .Columns(1).Resizable = Windows.Forms.DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Description"
                .Columns(2).Width = 185
                .Columns(2).Resizable = Windows.Forms.DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_search()
        Dim ls_SQL As String
        Dim lc_Conditions As ClsConditionBuilder

        lc_Conditions = New ClsConditionBuilder

        Try
            Me.Cursor = Cursors.WaitCursor

            ls_SQL = "SELECT dsgID,dsgName,dsgDescription FROM Designation"
            lc_Conditions.BaseQuery = ls_SQL

            ' The dsgName Contains condition is added only when the search box has text. Otherwise
            ' the base query runs as it is and returns all rows without the ORDER BY used by
            ' wp_Fill.
            If txtDesiName_Search.Text <> "" Then
                lc_Conditions.Add("dsgName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtDesiName_Search.Text.Replace("'", "''")), Nothing, True)
            End If

            wp_FillSearchData(lc_Conditions.GetQuery)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
            lc_Conditions = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the search path; binds the result and restyles the columns as wp_Fill does.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim dt_Table As DataTable
            dt_Table = clsDataStore.Access.FillStatement(ls_SQL)
            grdDesignation.DataSource = dt_Table
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when gl_ProfileID is -1, so the toolbar keeps its designer state. Items 0 and 2
    ''' first follow bw_Add, and item 4 follows bw_Delete.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                If bw_Add = False Then
                    TlStrip.Items.Item(0).Enabled = False
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items.Item(0).Enabled = True
                    TlStrip.Items.Item(2).Enabled = True
                End If
                ' Item 2 is changed again only when both flags agree. For example, bw_Add False
                ' with bw_Modify True leaves item 2 disabled from the first block, and both False
                ' also disables it.
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items.Item(2).Enabled = True
                End If

                If bw_Delete = False Then
                    TlStrip.Items.Item(4).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items.Item(4).Enabled = True
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' After a grid click, item 2 follows bw_Modify alone. A user with the modify right but no add
    ''' right gets it enabled while a row is selected, until wp_Clear reapplies the load rules.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    TlStrip.Items.Item(2).Enabled = True
                ElseIf bw_Modify = False Then
                    TlStrip.Items.Item(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
