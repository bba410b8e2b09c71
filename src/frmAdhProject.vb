' Lets the user tick active projects in a checked list and appends the ticked ones to a table the
' caller supplies through the Project property. On load, wp_Fill builds and fills odt_Project with
' a working IsAdded flag. The ItemCheck handler mirrors each tick into that flag. Save runs
' wf_Isvalid and then wp_Add, which copies every ticked project whose PMID is not already present
' as a non-deleted row into the caller's table. Closing the form clears its shared reference in
' ObjectForm.
Imports System.ComponentModel
Public Class frmAdhProject
    Implements IMaster

#Region "Field(s)"

    ''' <summary>
    ''' Chooses the save path: zero sends Save to wp_Add, and any other value sends it to wp_Edit.
    ''' </summary>
    Private wl_AhcProID As Long

    ''' <summary>
    ''' Supplied by the caller and never created here; it must exist with PMID, PMName and IsDeleted
    ''' columns before Save, or the resulting exception ends in a message box.
    ''' </summary>
    Private odt_AhcProject As DataTable
    ''' <summary>
    ''' Holds the checkable project list; its IsAdded column exists only in memory and is never part
    ''' of the query.
    ''' </summary>
    Private odt_Project As New DataTable

#End Region

#Region "Method(s)"

#Region "Private"
    ''' <summary>
    ''' Validation failures show through the error provider rather than an exception, so nothing is
    ''' saved and the form stays open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If CType(Me, IMaster).wf_Isvalid Then
                If wl_AhcProID = 0 Then
                    CType(Me, IMaster).wp_Add()
                Else
                    CType(Me, IMaster).wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Public"
    ''' <summary>
    ''' Set by the caller before the form is used, to pick between add and edit.
    ''' </summary>
    Public Property StaticID() As Long
        Get
            Return wl_AhcProID
        End Get
        Set(ByVal value As Long)
            wl_AhcProID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same table instance the form appends to, so a caller holding the reference sees
    ''' the added rows once the form closes.
    ''' </summary>
    Public Property Project() As DataTable
        Get
            Return odt_AhcProject
        End Get
        Set(ByVal value As DataTable)
            odt_AhcProject = value
        End Set
    End Property

#End Region

#Region "IMaster"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            ' The checked-item count comes from the list control, not from the IsAdded flags, so
            ' at least one visible tick is needed.
            If Me.clbAdhProject.CheckedItems.Count = 0 Then
                wf_Isvalid = False
                Me.epAhcProject.SetError(Me.clbAdhProject, "Please select the items to add")
            Else
                Me.epAhcProject.SetError(Me.clbAdhProject, "")
            End If

            'Following Condition is added when the project is already added and added again
            For Each row As DataRow In odt_AhcProject.Rows
                If row("IsDeleted") = False Then
                    For Each r As DataRow In odt_Project.Rows
                        If r("IsAdded") = True Then
                            If row("PMID") = r("PMID") Then
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next

            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
            Exit Function
        Catch ex As Exception
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Function
        End Try

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        'Load Project New Instance
        Dim ldt_AhcProject As New DataTable

        Dim ll_Cnt As Long
        Dim ISsaveOK As Boolean = True

        Dim or_Row As DataRow

        Try
            ' The duplicate check runs against this snapshot, so rows appended during this loop
            ' are not compared with later candidates.
            ldt_AhcProject = odt_AhcProject.Copy

            For Each r As DataRow In odt_Project.Rows

                ' With an empty snapshot every ticked project is accepted. Otherwise any
                ' non-deleted snapshot row with the same PMID rejects the candidate: if the
                ' snapshot holds a live row with PMID 5, a ticked project 5 is skipped while a
                ' ticked project 7 is added.
                If ldt_AhcProject.Rows.Count > 0 Then
                    For Each row As DataRow In ldt_AhcProject.Rows
                        If row("IsDeleted") = False Then
                            If r("PMID") = row("PMID") Then
                                ISsaveOK = False
                                Exit For
                            Else
                                ISsaveOK = True
                            End If
                        End If
                    Next
                Else
                    ISsaveOK = True
                End If


                If ISsaveOK Then
                    ' Rows that pass the duplicate check are still added only when the user ticked
                    ' them.
                    If r("IsAdded") = True Then
                        or_Row = odt_AhcProject.NewRow
                        or_Row("PMID") = r("PMID")
                        or_Row("PMName") = r("PMName")
                        odt_AhcProject.Rows.Add(or_Row)
                        ll_Cnt = ll_Cnt + 1
                    End If
                End If
            Next

            ' The count covers only rows actually appended; duplicates that were skipped are left
            ' out.
            MsgBox(ll_Cnt & " item(s) added", MsgBoxStyle.Information, "TimeTracker")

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
        Dim ls_Sql As String
        Try

            ' The columns are declared before the fill so the table carries the IsAdded flag,
            ' defaulting to False, beside the queried columns. A second call on the same table
            ' would fail, because naming a new column PMID again raises a duplicate-name error.
            odt_Project.Columns.Add.ColumnName = "PMID"
            odt_Project.Columns("PMID").DataType = GetType(Long)
            odt_Project.Columns("PMID").DefaultValue = 0

            odt_Project.Columns.Add.ColumnName = "PMName"
            odt_Project.Columns("PMName").DataType = GetType(String)
            odt_Project.Columns("PMName").DefaultValue = ""

            odt_Project.Columns.Add.ColumnName = "IsAdded"
            odt_Project.Columns("IsAdded").DataType = GetType(Boolean)
            odt_Project.Columns("IsAdded").DefaultValue = False

            ' Only active projects are listed, and ClsValueParser supplies the literal for true in
            ' the WHERE clause.
            ls_Sql = "SELECT " & _
                        "PMID," & _
                        "PMName " & _
                        "FROM Project  WHERE PMIsActive = " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY PMName"

            clsDataStore.Access.FillStatement(ls_Sql, odt_Project)

            ' The list binds to odt_Project by position, so item index n in the list is row n of
            ' the table, which the ItemCheck handler relies on.
            clbAdhProject.DataSource = odt_Project
            clbAdhProject.DisplayMember = "PMName"
            clbAdhProject.ValueMember = "PMID"

            If clbAdhProject.Items.Count > 0 Then
                ' Clears the automatic first selection so no project starts highlighted.
                clbAdhProject.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#End Region

#Region "Event(s)"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmAdhProject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CType(Me, IMaster).wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmAdhProject_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clearing the shared reference lets the next request create a fresh instance instead
            ' of reusing a disposed one.
            ObjectForm.objfrmAhcProject = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProject.Click
        Dim ld_Ans As DialogResult
        Try
            ld_Ans = MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If ld_Ans = DialogResult.OK Then

                ' This form is closed before the project form is opened or focused, so its Closing
                ' handler has already cleared its own shared reference.
                Me.Close()
                If IsNothing(ObjectForm.objfrmProject) Then
                    ObjectForm.objfrmProject = New frmProject
                    ObjectForm.objfrmProject.MdiParent = BasCommon.ow_Main
                    ObjectForm.objfrmProject.LoadProject = 9
                    ObjectForm.objfrmProject.Show()
                Else
                    ObjectForm.objfrmProject.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim ls_Sql As String

        Try
            ' Unlike wp_Fill, this query has no active filter, so inactive projects also appear in
            ' the combo box.
            ls_Sql = "SELECT PMID,PMName FROM Project ORDER BY PMName"
            cboAhcProject.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboAhcProject.DisplayMember = "PMName"
            cboAhcProject.ValueMember = "PMID"

            If cboAhcProject.Items.Count > 0 Then
                cboAhcProject.SelectedIndex = -1
            End If
            cboAhcProject.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub clbAdhProject_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbAdhProject.ItemCheck
        Dim ll_Selecteditem As Long

        Try
            ' ItemCheck fires before the check state changes, so the state read here is the old
            ' one. An item that shows Checked is being unticked and gets IsAdded False, and an
            ' Unchecked one gets True. The row is found through the selected index, and nothing
            ' changes when no item is selected.
            ll_Selecteditem = Me.clbAdhProject.SelectedIndex

            If ll_Selecteditem <> -1 Then
                If Me.clbAdhProject.GetItemCheckState(Me.clbAdhProject.SelectedIndex) = CheckState.Checked Then
                    odt_Project.Rows(ll_Selecteditem)("IsAdded") = False
                ElseIf Me.clbAdhProject.GetItemCheckState(Me.clbAdhProject.SelectedIndex) = CheckState.Unchecked Then
                    odt_Project.Rows(ll_Selecteditem)("IsAdded") = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#End Region

End Class
