''' <summary>
''' Lets the user tick projects in a checked list and appends the ticked ones to a project table
''' handed in by the caller. On Load, wp_Fill builds odt_Project with an IsAdded flag and fills it
''' from the Project table, filtered by ModID, and the ItemCheck handler keeps that flag in step
''' with the ticks. Save runs wf_Isvalid and then, when StaticID is 0, wp_Add, which copies each
''' flagged project not already present as a non-deleted row into the table from the Project
''' property and closes the form. ModID must therefore be set before the form loads, and Project
''' before Save.
''' </summary>
Public Class frmEmpProject
    Implements IMaster
    Private wl_EmpProID, wl_ModID As Long
    ''' <summary>
    ''' The caller's table, set through Project; wp_Add adds rows to this same object, so the caller
    ''' sees them after the form closes.
    ''' </summary>
    Private odt_EmpProject As DataTable
    ''' <summary>
    ''' Projects shown in the checklist, with an IsAdded column recording which ones are ticked.
    ''' </summary>
    Private odt_Project As New DataTable

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The cursor is reset after the Try, so it returns to an arrow even when validation or
        ' saving raises an error that is shown in a message box.
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() Then
                ' A StaticID of 0 means new rows are being added; any other value goes to wp_Edit.
                If wl_EmpProID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Property StaticID() As Long
        Get
            Return wl_EmpProID
        End Get
        Set(ByVal value As Long)
            wl_EmpProID = value
        End Set
    End Property

    ''' <summary>
    ''' The table receiving the chosen projects; wf_Isvalid and wp_Add read its PMID and IsDeleted
    ''' columns, and wp_Add writes PMID and PMName.
    ''' </summary>
    Public Property Project() As DataTable
        Get
            Return odt_EmpProject
        End Get
        Set(ByVal value As DataTable)
            odt_EmpProject = value
        End Set
    End Property

    ''' <summary>
    ''' Read by wp_Fill during Load to choose the query, so it has to be set before the form is
    ''' shown.
    ''' </summary>
    Public Property ModID() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property

#Region "Interface Implementation"
    ''' <summary>
    ''' Project must be set before saving because its rows are copied here. Only the ticked count
    ''' decides the result; an error makes it False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim ldt_Temp As New DataTable
        Try
            wf_Isvalid = True
            ldt_Temp = odt_EmpProject.Copy
            ' An empty selection puts an error icon with this message beside the list and returns
            ' before the table loops run.
            If clbEmpProject.CheckedItems.Count = 0 Then
                wf_Isvalid = False
                epEmpProject.SetError(clbEmpProject, "Please select the items to add")
                Exit Function
            Else
                epEmpProject.SetError(clbEmpProject, "") 'reset error
            End If
            For Each ldr_Temp As DataRow In ldt_Temp.Rows
                If ldr_Temp.Item("IsDeleted") = False Then
                    For Each ldr As DataRow In odt_Project.Rows
                        If ldr.Item("IsAdded") = True Then
                            If ldr_Temp.Item("PMID") = ldr.Item("PMID") Then
                                Exit For
                            End If
                        End If
                    Next
                End If

            Next
            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            Else
                wf_Isvalid = True
            End If
        Catch ex As Exception
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ldt_Temp As New DataTable
        Dim lbol_Add As Boolean = True
        Dim lint_ItemsAdded As Long
        Try
            ' The duplicate check runs against a snapshot taken before any rows are added, while
            ' new rows go into the live table.
            ldt_Temp = odt_EmpProject.Copy
            For Each ldr As DataRow In odt_Project.Rows
                If ldt_Temp.Rows.Count > 0 Then 'newly added, but not yet saved in datatable
                    ' Example: the snapshot holds PMID 5 (not deleted) and PMID 7 (deleted);
                    ' ticked project 5 matches row 5 and is skipped, while ticked project 7 sets
                    ' lbol_Add True at row 5, finds row 7 ignored, and is added.
                    For Each ldr_A As DataRow In ldt_Temp.Rows
                        ' Deleted rows never block, so a project whose earlier row is marked
                        ' deleted can be added again.
                        If ldr_A.Item("IsDeleted") = False Then 'ignore if deleted
                            If ldr.Item("PMID") = ldr_A.Item("PMID") Then
                                lbol_Add = False
                                Exit For
                            Else
                                lbol_Add = True
                            End If
                        End If
                    Next
                Else
                    lbol_Add = True
                End If
                If lbol_Add Then
                    ' Only projects whose IsAdded flag is set by a tick are appended; the other
                    ' columns of the new row take the caller's table defaults.
                    If ldr.Item("IsAdded") = True Then
                        Dim ldrNew As DataRow
                        ldrNew = odt_EmpProject.NewRow
                        ldrNew.Item("PMID") = ldr.Item("PMID")
                        ldrNew.Item("PMName") = ldr.Item("PMName")
                        odt_EmpProject.Rows.Add(ldrNew)
                        lint_ItemsAdded += 1
                    End If
                End If
            Next
            ' The count covers only appended rows, so ticking only projects already present
            ' reports 0 and still closes the form.
            MsgBox(lint_ItemsAdded & " item(s) added", MsgBoxStyle.Information, "TimeTracker")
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
        Dim lstr_Sql As String
        Try
            ' The columns are declared before the fill so loaded rows get typed values and IsAdded
            ' starts False for every project; since the names are added on each call, a second
            ' call would fail on duplicate column names, and only Load calls it.
            With odt_Project
                .Columns.Add.ColumnName = "PMID"
                .Columns("PMID").DataType = GetType(Long)
                .Columns("PMID").DefaultValue = 0
                .Columns.Add.ColumnName = "PMName"
                .Columns("PMName").DataType = GetType(String)
                .Columns("PMName").DefaultValue = ""
                .Columns.Add.ColumnName = "IsAdded"
                .Columns("IsAdded").DataType = GetType(Boolean)
                .Columns("IsAdded").DefaultValue = False
            End With
            Select Case wl_ModID
                ' Under mnu_PAF the list is limited to active projects whose empID equals
                ' gl_EmpID; every other menu shows all active projects, with the true value
                ' written in the form ClsValueParser gives for True.
                Case enumMenu.mnu_PAF
                    lstr_Sql = "SELECT PMID,PMName FROM Project " & _
                               " WHERE empID = " & gl_EmpID & _
                               " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & _
                               "" & _
                               " ORDER BY PMName"
                Case Else
                    lstr_Sql = "SELECT PMID,PMName FROM Project " & _
                               " WHERE PMIsActive = " & ClsValueParser.BooleanValue(True) & _
                               " ORDER BY PMName"
            End Select

            clsDataStore.Access.FillStatement(lstr_Sql, odt_Project)
            With clbEmpProject
                .DataSource = odt_Project
                .DisplayMember = "PMName"
                .ValueMember = "PMID"
                ' Clearing the selection matters because the ItemCheck handler records nothing
                ' while SelectedIndex is -1.
                If .Items.Count > 0 Then
                    .SelectedIndex = -1
                End If
            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lstr_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    Private Sub frmEmpProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmEmpProject_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing the shared reference lets the next open create a fresh form, matching the
            ' IsNothing check btnProject_Click uses for frmProject.
            objfrmEmpProject = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProject.Click
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                ' This form closes first; an existing frmProject is only focused, so one instance
                ' stays inside ow_Main, and a new one is told which list to load through
                ' LoadProject.
                Me.Close()
                If IsNothing(objfrmProject) Then
                    objfrmProject = New frmProject
                    objfrmProject.MdiParent = ow_Main
                    objfrmProject.LoadProject = enumMenu.mnu_Dir
                    objfrmProject.Show()
                Else
                    objfrmProject.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim lstr_Sql As String
        Try
            ' Fills the combo with every project, with no active or employee filter; it does not
            ' touch odt_Project or the checklist that Save reads.
            lstr_Sql = "SELECT PMID,PMName FROM Project ORDER BY PMName"
            cboEmpProject.DataSource = clsDataStore.Access.FillStatement(lstr_Sql)
            cboEmpProject.DisplayMember = "PMName"
            cboEmpProject.ValueMember = "PMID"
            If cboEmpProject.Items.Count > 0 Then
                cboEmpProject.SelectedIndex = -1
            End If
            cboEmpProject.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lstr_Sql = Nothing
        End Try
    End Sub

    Private Sub clbEmpProject_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmpProject.ItemCheck
        Dim lStart As Long
        Try
            ' ItemCheck fires before the new state is applied, so the state read here is the old
            ' one: Checked means the item is being unticked and IsAdded becomes False, Unchecked
            ' means it is being ticked. The row updated is odt_Project's row at SelectedIndex, the
            ' list being bound to that table.
            lStart = clbEmpProject.SelectedIndex
            If lStart = -1 Then
                Exit Sub
            Else
                If clbEmpProject.GetItemCheckState(clbEmpProject.SelectedIndex) = CheckState.Checked Then
                    odt_Project.Rows(lStart).Item("IsAdded") = False
                ElseIf clbEmpProject.GetItemCheckState(clbEmpProject.SelectedIndex) = CheckState.Unchecked Then
                    odt_Project.Rows(lStart).Item("IsAdded") = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
