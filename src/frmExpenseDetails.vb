' Adds or edits one expense row in a DataTable supplied by the caller, with StaticID selecting the
' row. On load it fills the expense-type combo from the database and, when StaticID is above zero,
' copies the matching row into the controls. Save validates the inputs, then appends a new row
' when StaticID is zero or overwrites the found row otherwise, and closes the form; the caller
' reads the result through ExpenseDetail. The caller must set ExpenseDetail and StaticID before
' the form loads, and the table needs a primary key for the Find lookups.
Option Explicit On
Public Class frmExpenseDetails
    Implements IMaster
#Region "Variable Declaration"
    ''' <summary>
    ''' Zero means add mode; any other value is the primary key of the row to overwrite on save.
    ''' </summary>
    Private wl_StaticID As Long
    ''' <summary>
    ''' When the caller assigns ExpenseDetail, this field refers to the caller's table, so rows
    ''' added or changed here are seen by the caller after the form closes.
    ''' </summary>
    Private odt_ExpDet As New DataTable
#End Region
#Region "Property Declaration"
    ''' <summary>
    ''' Get the Static ID
    ''' </summary>
    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the Datatable
    ''' </summary>
    Public Property ExpenseDetail() As DataTable
        Get
            Return odt_ExpDet
        End Get
        Set(ByVal value As DataTable)
            odt_ExpDet = value
        End Set
    End Property
#End Region
#Region "Function Declaration"

    ''' <summary>
    ''' user defined function to check if the value given by user are valid 
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        ' Both fields are checked even after one fails, so every error icon shows at once and
        ' focus ends on the last failing control; if an exception is caught the function returns
        ' the default False.
        Try
            Dim lb_valid As Boolean = True
            ' After wp_Fill the combo has no selection, so this fails until the user picks a type.
            If cboExpType.SelectedValue = Nothing Then
                lb_valid = False
                epExpDetails.SetError(cboExpType, "Please select an Expense Type")
                cboExpType.Focus()
            Else
                epExpDetails.SetError(cboExpType, "")
            End If

            ' Only the literal text "0" is rejected as zero, so "0.00" passes while "abc" fails.
            If txtExpAmount.Text = "0" Or IsNumeric(txtExpAmount.Text) = False Then
                lb_valid = False
                epExpDetails.SetError(txtExpAmount, "Please enter an Expense Amount in Numeric form")
                txtExpAmount.Focus()
            Else
                epExpDetails.SetError(txtExpAmount, "")
            End If

            If lb_valid Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' User defined procedure that adds a record in the table
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        ' The row takes the table's schema but joins the table only at Rows.Add, so a failure
        ' while filling it leaves the table unchanged.
        Dim ldr_NewRow As DataRow = odt_ExpDet.NewRow
        Try
            ldr_NewRow("exdType_usrcID") = cboExpType.SelectedValue
            ldr_NewRow("ExpName") = cboExpType.Text
            ' Rounded to two places, e.g. "12.345" becomes 12.34 under the default to-even
            ' rounding.
            ldr_NewRow("exdAmount") = Math.Round(CDec(txtExpAmount.Text), 2)
            ' Single quotes are doubled, e.g. "Bob's" is stored as "Bob''s".
            ldr_NewRow("exdDescription") = Trim(txtDescription.Text.Replace("'", "''"))

            odt_ExpDet.Rows.Add(ldr_NewRow)
            ' Reached only after a successful add; on an exception the form stays open with its
            ' inputs.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ldr_NewRow = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    ''' <summary>
    ''' User defined procedure that updates a record of the table
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lintPos As Long
        ' If no row has this key, Find returns Nothing, IndexOf gives -1 and the first assignment
        ' throws into the Catch below.
        Dim ldr_edit As DataRow = odt_ExpDet.Rows.Find(wl_StaticID)
        Try
            lintPos = odt_ExpDet.Rows.IndexOf(ldr_edit)
            With odt_ExpDet
                .Rows(lintPos)("exdType_usrcID") = cboExpType.SelectedValue
                .Rows(lintPos)("ExpName") = cboExpType.Text
                .Rows(lintPos)("exdAmount") = Math.Round(CDec(txtExpAmount.Text), 2)
                .Rows(lintPos)("exdDescription") = Trim(txtDescription.Text)
            End With
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            lintPos = Nothing
            ldr_edit = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' User defined procedure that initializes the combo boxes or any control
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_Select As String
        Try
            ' Lists active child entries under the expense-type parent, ordered by name, with
            ' usrcID as the value and usrcName as the text.
            ls_Select = "SELECT usrcID,usrcName FROM usrChild "
            ls_Select = ls_Select & " WHERE usrpID = " & eUserParent.ExpenseType & ""
            ls_Select = ls_Select & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            ls_Select = ls_Select & " ORDER BY usrcName"
            cboExpType.DataSource = clsDataStore.Access.FillStatement(ls_Select)
            cboExpType.DisplayMember = "usrcName"
            cboExpType.ValueMember = "usrcID"
            ' Clearing the selection forces the user to choose a type, which wf_Isvalid enforces.
            If cboExpType.Items.Count > 0 Then cboExpType.SelectedIndex = -1
            ' The add and refresh buttons follow the enabled state of the main form's parameter
            ' menu item.
            If frmMainEnterprise.tsmiMParameter.Enabled = True Then
                btnAddExpType.Visible = True
                btnRefExpType.Visible = True
            Else
                btnAddExpType.Visible = False
                btnRefExpType.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' User defined procedure that displays the retrieved data of the table
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        ' A missing key leaves ldr_edit as Nothing, so reading its columns throws and the message
        ' box is shown.
        Dim ldr_edit As DataRow = odt_ExpDet.Rows.Find(wl_StaticID)

        Try
            cboExpType.SelectedValue = ldr_edit("exdType_usrcID")
            txtExpAmount.Text = ldr_edit("exdAmount")
            txtDescription.Text = ldr_edit("exdDescription")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ldr_edit = Nothing
        End Try
    End Sub
#End Region
#Region "Form Events"

    ''' <summary>
    ''' Initializes the form
    ''' </summary>
    Private Sub frmExpenseDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The combo must be filled before wp_Retrieve sets SelectedValue, or the stored type
            ' could not be selected.
            wp_Fill()
            If wl_StaticID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the record
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If Me.wf_Isvalid() Then
                ' Zero picks wp_Add; any other value picks wp_Edit.
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form
    ''' </summary>
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Adds an ExpenseType
    ''' </summary>
    Private Sub btnAddExpType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddExpType.Click
        Try
            ' This form closes before the parameter form opens, so any unsaved entries here are
            ' lost.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Close()
                ' One shared parameter form instance is reused; an open one is only focused.
                If IsNothing(ObjectForm.objfrmParameter) Then
                    ObjectForm.objfrmParameter = New frmParameter
                    ObjectForm.objfrmParameter.MdiParent = ow_Main
                    ObjectForm.objfrmParameter.Show()
                    ' Preselects the expense-type category so the new entry is created under it.
                    ObjectForm.objfrmParameter.cboType.SelectedValue = eUserParent.ExpenseType
                    ObjectForm.objfrmParameter.txtParaName.Focus()
                Else
                    ObjectForm.objfrmParameter.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Refresh the ExpenseType
    ''' </summary>
    Private Sub btnRefExpType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefExpType.Click
        Try
            ' Reloads the list to pick up types added elsewhere and clears the current selection.
            wp_Fill()
            cboExpType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
