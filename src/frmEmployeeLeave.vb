''' <summary>
''' A dialog for adding or editing one employee leave row in a DataTable that the caller supplies
''' through Leaves. StaticID chooses the mode. Zero means a new row is added on save. A positive
''' value is looked up as the table's primary key, and that row's name and days are shown on load
''' and its days are overwritten on save. Picking a leave type in the combo box fills the days box
''' with that type's day count from the Leave table. Save checks that the days are numeric, writes
''' only to the shared DataTable and closes the form, so Leaves must be set before the form loads.
''' </summary>
Public Class frmEmployeeLeave
    Implements IMaster

    ''' <summary>
    ''' Key of the row being edited; zero means add mode, and both Load and Save branch on it.
    ''' </summary>
    Private wl_EmpLeave As Long
    ''' <summary>
    ''' Leave type id from the last committed combo selection, used to build the lookup query.
    ''' </summary>
    Private wl_LvID As Long
    Private odt_EmpLeave As DataTable

    Public Property StaticID() As Long
        Get
            Return wl_EmpLeave
        End Get
        Set(ByVal Value As Long)
            wl_EmpLeave = Value
        End Set
    End Property

    Public Property Leaves() As DataTable
        Get
            Return odt_EmpLeave
        End Get
        Set(ByVal Value As DataTable)
            odt_EmpLeave = Value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            Dim lb_Valid As Boolean = True

            If IsNumeric(txtNoOfDays.Text) = False Then
                lb_Valid = False
                epEmpLeave.SetError(txtNoOfDays, "Please enter the no. of days in numeric form")
                txtNoOfDays.Focus()
            Else
                ' An empty message removes any error icon left from an earlier failed save.
                epEmpLeave.SetError(txtNoOfDays, "")
            End If


            If lb_Valid Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        ' Only three columns are set below; any other columns keep the table's defaults.
        Dim lr_newRow As DataRow = odt_EmpLeave.NewRow

        Try
            ' The id comes from the combo's value and the name from its displayed text, so the row
            ' carries both.
            lr_newRow.Item("lvID") = cboEmpLeaves.SelectedValue
            lr_newRow.Item("lvName") = cboEmpLeaves.Text
            lr_newRow.Item("elvDays") = Trim(txtNoOfDays.Text)
            odt_EmpLeave.Rows.Add(lr_newRow)

            ' The form closes only after Rows.Add succeeds, so a failed add leaves the dialog open
            ' behind the message.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lr_newRow = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lb_Bool As Long
        Dim ldr_Row As DataRow

        ' Rows.Find searches by the table's primary key, so the table needs one and StaticID must
        ' hold a key value.
        ldr_Row = odt_EmpLeave.Rows.Find(wl_EmpLeave)

        Try
            lb_Bool = odt_EmpLeave.Rows.IndexOf(ldr_Row)
            With odt_EmpLeave
                ' Only the days change; an existing row keeps its leave type.
                .Rows.Item(lb_Bool).Item("elvDays") = Trim(txtNoOfDays.Text)
            End With
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldr_EmpLeave As DataRow

        ldr_EmpLeave = odt_EmpLeave.Rows.Find(wl_EmpLeave)

        Try
            ' In edit mode the leave name is shown in txtLeave rather than in the combo.
            txtLeave.Text = ldr_EmpLeave.Item("lvName")
            txtNoOfDays.Text = ldr_EmpLeave.Item("elvDays")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_EmpLeave = Nothing
        End Try
    End Sub

    Private Sub frmEmployeeLeave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call wp_Fill()
            ' Only positive ids load a row; zero leaves the fields empty for a new entry.
            If wl_EmpLeave > 0 Then
                Call wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                ' Any nonzero id, not just a positive one, takes the edit path.
                If wl_EmpLeave = 0 Then
                    Call wp_Add()
                Else
                    Call wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub cboEmpLeaves_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEmpLeaves.SelectionChangeCommitted
        Try
            ' Kept in a field because the lookup below reads it rather than taking a parameter.
            wl_LvID = cboEmpLeaves.SelectedValue
            Call wp_RetrieveNoOfDays()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_RetrieveNoOfDays()
        Dim ls_SQL As String
        Dim odt_NoOfDays As New DataTable

        Try
            ls_SQL = "SELECT lvNoOfDays FROM Leave WHERE lvID = " & wl_LvID
            clsDataStore.Access.FillStatement(ls_SQL, odt_NoOfDays)

            ' With no matching row the days box stays as it was; a null count clears it, so the
            ' user must type a number before Save passes.
            If odt_NoOfDays.Rows.Count > 0 Then
                If odt_NoOfDays.Rows.Item(0).IsNull("lvNoOfDays") Then
                    txtNoOfDays.Text = ""
                Else
                    txtNoOfDays.Text = odt_NoOfDays.Rows.Item(0).Item("lvNoOfDays")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
End Class
