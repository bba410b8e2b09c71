''' <summary>
''' Lets the user tick active leave types and appends the ticked ones that are not already present
''' to a leave table the caller supplies through Leaves. On Load, wp_Fill builds odt_Leave with an
''' extra IsAdded column, fills it and binds it to the checked list box. Each ItemCheck sets IsAdded
''' on the row at the selected index, so odt_Leave follows the ticks. Save runs wf_Isvalid and, if
''' it passes, wp_Add copies the ticked rows into odt_EmpLeave and closes the form.
''' </summary>
Public Class frmEmpLeaves
    Implements IMaster
    Private wl_EmpLeave As Long
    ''' <summary>
    ''' Available leave types plus an IsAdded flag per row; it starts with no columns and gets them
    ''' from wp_Fill.
    ''' </summary>
    Private odt_Leave As New DataTable
    ''' <summary>
    ''' The caller's leave table, set through Leaves. wp_Add appends rows to this same object, and
    ''' its rows need the columns lvID, lvName, elvDays and IsDeleted.
    ''' </summary>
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

    ''' <summary>
    ''' Only the count of ticked items decides the result; an error makes it False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim lob_Valid As Boolean
        Try
            lob_Valid = True

            'If no Item is selected in the checkedlist box
            If Me.clbEmpLeave.CheckedItems.Count = 0 Then
                lob_Valid = False
                Me.epEmpLeaves.SetError(Me.clbEmpLeave, "Please select the items to add")
            Else
                Me.epEmpLeaves.SetError(Me.clbEmpLeave, "")
            End If

            ' Reading odt_EmpLeave means Leaves must be set before Save; if it is Nothing, the
            ' exception reaches the Catch and the result is False.
            For Each row As DataRow In odt_EmpLeave.Rows
                If row("IsDeleted") = False Then
                    For Each addedrow As DataRow In odt_Leave.Rows
                        If addedrow("IsAdded") = True Then
                            If row("lvID") = addedrow("lvID") Then
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next

            If lob_Valid = True Then
                lob_Valid = True
            Else
                lob_Valid = False
            End If
        Catch ex As Exception
            lob_Valid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
        End Try
        Return lob_Valid
    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add
        ' True here means the leave is not yet in the employee's table and may be added.
        Dim lob_duplicate As Boolean = True
        Dim ll_Added As Long
        Dim lrow_EmpLeave As DataRow
        Dim odt_tempEmpLeave As New DataTable
        Try

            ' Duplicates are checked against this snapshot, so rows appended during the loop are
            ' not compared. Example: lvIDs 3 and 5 are live and the user ticks 5 and 7; 5 matches
            ' and is skipped, 7 is added, and the message reads "1 item(s) added".
            odt_tempEmpLeave = odt_EmpLeave.Copy
            For Each addedrow As DataRow In odt_Leave.Rows

                'If duplicate do not add
                If odt_tempEmpLeave.Rows.Count > 0 Then
                    For Each row As DataRow In odt_tempEmpLeave.Rows
                        ' Rows flagged IsDeleted do not count as present, so a leave marked
                        ' deleted can be added again.
                        If row("IsDeleted") = False Then
                            If addedrow("lvID") = row("lvID") Then
                                lob_duplicate = False
                                Exit For
                            End If
                            lob_duplicate = True
                        End If
                    Next
                    'Case when no leaves for Employee and just added leaves
                Else
                    lob_duplicate = True

                End If
                If lob_duplicate = True Then
                    If addedrow("IsAdded") = True Then
                        lrow_EmpLeave = odt_EmpLeave.NewRow
                        lrow_EmpLeave("lvID") = addedrow("lvID")
                        lrow_EmpLeave("lvName") = addedrow("lvName")
                        ' The leave type's day count becomes the employee's elvDays.
                        lrow_EmpLeave("elvDays") = addedrow("lvNoOfDays")
                        odt_EmpLeave.Rows.Add(lrow_EmpLeave)
                        ll_Added += 1
                    End If
                End If

            Next
            MsgBox(ll_Added & " item(s) added", MsgBoxStyle.Information, "TimeTracker")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try

            ' The columns are declared before FillStatement so that every loaded row gets IsAdded
            ' with its default of False. Running wp_Fill a second time would try to reuse existing
            ' column names and throw, so it runs only from Load.
            With odt_Leave.Columns.Add()
                .ColumnName = "lvID"
                .DataType = GetType(Long)
                .DefaultValue = 0
            End With
            With odt_Leave.Columns.Add()
                .ColumnName = "lvName"
                .DataType = GetType(String)
                .DefaultValue = ""
            End With
            With odt_Leave.Columns.Add()
                .ColumnName = "lvNoOfDays"
                .DataType = GetType(Long)
                .DefaultValue = 0
            End With
            With odt_Leave.Columns.Add()
                .ColumnName = "IsAdded"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With

            Dim ls_sql As String
            ' The query keeps leave types whose lvIsActive equals ClsValueParser's value for True,
            ' sorted by name. The bound list shows rows in table order, so a list index is also an
            ' odt_Leave row index.
            ls_sql = "SELECT lvID,lvName,lvNoOfDays FROM Leave " & _
                    " WHERE lvIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY lvName "
            clsDataStore.Access.FillStatement(ls_sql, odt_Leave)
            Me.clbEmpLeave.DataSource = odt_Leave
            Me.clbEmpLeave.DisplayMember = "lvName"
            Me.clbEmpLeave.ValueMember = "lvID"
            If Me.clbEmpLeave.Items.Count > 0 Then
                Me.clbEmpLeave.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmEmpLeaves_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' wp_Add runs only when at least one item is ticked. Otherwise the error provider
            ' marks the list and the form stays open.
            If wf_Isvalid Then
                wp_Add()
            End If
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
    ''' ItemCheck fires before the new state is applied, so the state read here is the old one and
    ''' IsAdded is set to its opposite. For example, clicking an unchecked item at index 2 sets row
    ''' 2's IsAdded to True. The row is found through SelectedIndex, not e.Index.
    ''' </summary>
    Private Sub clbEmpLeave_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmpLeave.ItemCheck
        Dim lid As Long
        Try
            lid = clbEmpLeave.SelectedIndex
            If lid <> -1 Then
                If clbEmpLeave.GetItemCheckState(clbEmpLeave.SelectedIndex) = CheckState.Checked Then
                    odt_Leave.Rows(lid)("IsAdded") = False
                ElseIf clbEmpLeave.GetItemCheckState(clbEmpLeave.SelectedIndex) = CheckState.Unchecked Then
                    odt_Leave.Rows(lid)("IsAdded") = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
