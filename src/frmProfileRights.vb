'frmProfileRights: the rights of a profile on each module (ProfileRights), Admin > Profile Rights
Public Class frmProfileRights

#Region " Declarations "
    Implements IMaster

    ''' <summary>
    ''' wb_Add and wb_Modify are set by gp_CheckModuleRights in wp_CheckRightsOnLoad. They decide
    ''' both whether the Save strip item is enabled and whether the right columns in the grid can be
    ''' edited.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    ''' <summary>
    ''' True while the profile list is being bound, so the selection events it raises load nothing.
    ''' </summary>
    Private wb_Loading As Boolean
    ''' <summary>
    ''' One row per module for the selected profile: prID 0 means the profile has no row for that
    ''' module yet, so Save inserts one.
    ''' </summary>
    Private odt_Rights As DataTable
    ''' <summary>
    ''' ws_Rights and ws_Captions are parallel. ws_Rights lists the ProfileRights columns in the
    ''' same order as the placeholders in the UPDATE and INSERT statements in wp_Add, and
    ''' ws_Captions gives the header for the column at the same index. An entry added to one needs a
    ''' matching entry in the other and in both statements.
    ''' </summary>
    Private ReadOnly ws_Rights() As String = {"prCanAdd", "prCanEdit", "prCanDelete", "prCanView", "prCanPrint", "prCanCancel", "prCanExport"}
    Private ReadOnly ws_Captions() As String = {"Add", "Edit", "Delete", "View", "Print", "Cancel", "Export"}

#End Region

#Region " Interface Procedures "

    ''' <summary>
    ''' Only the profile choice is checked. With no selection, the error provider marks the combo
    ''' and focus moves there, so btnSave_Click skips the save.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_IsValid = True
            If IsNothing(cboProfile.SelectedValue) Then
                wf_IsValid = False
                epProfileRights.SetError(cboProfile, "Please select the Profile")
                cboProfile.Focus()
            Else
                epProfileRights.SetError(cboProfile, "")
            End If
        Catch ex As Exception
            wf_IsValid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Saves every module row of the profile in one transaction: existing rows are updated, missing
    ''' ones inserted. The signed-in profile's menus follow at once.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Dim ll_ProfileID As Long
        Dim lo_Values As ArrayList
        Try
            ' EndEdit pushes a cell that is still being edited into odt_Rights before its rows are
            ' read.
            grdRights.EndEdit()
            ll_ProfileID = cboProfile.SelectedValue
            lo_Tran.BeginTransaction()
            ' Each row's values line up with the ? placeholders by position: the seven flags in
            ' ws_Rights order, then prID for an update, or modID and the profile ID for an insert.
            ' For example, a module with prID 0 produces nine values: seven flags, its modID and
            ' the profile ID.
            For Each ldr_Row As DataRow In odt_Rights.Rows
                lo_Values = New ArrayList
                For Each ls_Right As String In ws_Rights
                    lo_Values.Add(CBool(ldr_Row(ls_Right)))
                Next
                If ldr_Row("prID") > 0 Then
                    lo_Values.Add(ldr_Row("prID"))
                    lo_Tran.UpdateStatement("UPDATE ProfileRights SET prCanAdd = ?, prCanEdit = ?, prCanDelete = ?, prCanView = ?, prCanPrint = ?, prCanCancel = ?, prCanExport = ? WHERE prID = ?", _
                                            lo_Values.ToArray())
                Else
                    lo_Values.Add(ldr_Row("modID"))
                    lo_Values.Add(ll_ProfileID)
                    lo_Tran.InsertStatement("INSERT INTO ProfileRights(prCanAdd,prCanEdit,prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport,modID,profID) VALUES (?,?,?,?,?,?,?,?,?)", _
                                            lo_Values.ToArray())
                End If
            Next
            ' The commit happens only after every row's statement has run. If any statement
            ' throws, the Catch rolls back the whole batch, so the profile is never left partly
            ' saved.
            lo_Tran.CommitTransaction()

            If ll_ProfileID = gl_ProfileID Then gp_CheckViewRights(gl_ProfileID)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Edit shares the save path because wp_Add already decides per row between update and insert.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        wp_Add()
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        'NOT APPLICABLE: every profile keeps one row per module
    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' Setting DataSource and SelectedIndex raises SelectedIndexChanged, so wb_Loading is
            ' raised before binding. The Finally lowers it again even when the query fails.
            wb_Loading = True
            cboProfile.DataSource = clsDataStore.Access.FillStatement("SELECT profID, profName FROM Profile ORDER BY profName")
            cboProfile.DisplayMember = "profName"
            cboProfile.ValueMember = "profID"
            ' Index -1 leaves no profile chosen, so the grid first shows every module with no
            ' rights ticked.
            If cboProfile.Items.Count > 0 Then cboProfile.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            wb_Loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Lists every module with the rights the selected profile has on it; a module without a row
    ''' shows no rights.
    ''' </summary>
    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Saved As DataTable
        Dim ldr_Row As DataRow
        Try
            ' A new table is built on each call, so rights from the previously selected profile
            ' never linger. modID becomes the primary key so that saved rows can be matched with
            ' Rows.Find.
            odt_Rights = New DataTable
            odt_Rights.Columns.Add("modID", GetType(Long))
            odt_Rights.Columns.Add("modName", GetType(String))
            ' The defaults of 0 for prID and False for each flag are what new rows get. This is
            ' how a module with no saved row shows unticked and is inserted on Save.
            odt_Rights.Columns.Add("prID", GetType(Long)).DefaultValue = 0
            For Each ls_Right As String In ws_Rights
                odt_Rights.Columns.Add(ls_Right, GetType(Boolean)).DefaultValue = False
            Next
            odt_Rights.PrimaryKey = New DataColumn() {odt_Rights.Columns("modID")}

            For Each ldr_Module As DataRow In clsDataStore.Access.FillStatement("SELECT modID, modName FROM Modules ORDER BY modID").Rows
                ldr_Row = odt_Rights.NewRow
                ldr_Row("modID") = ldr_Module("modID")
                ldr_Row("modName") = IIf(IsDBNull(ldr_Module("modName")), "", ldr_Module("modName"))
                odt_Rights.Rows.Add(ldr_Row)
            Next

            ' With no profile selected, only the module list with its defaults is bound.
            If Not IsNothing(cboProfile.SelectedValue) Then
                ldt_Saved = clsDataStore.Access.FillStatement("SELECT * FROM ProfileRights WHERE profID = ?", Nothing, New Object() {cboProfile.SelectedValue})
                For Each ldr_Saved As DataRow In ldt_Saved.Rows
                    ' A saved row whose modID is not among the listed modules finds nothing and is
                    ' skipped.
                    ldr_Row = odt_Rights.Rows.Find(CLng(ldr_Saved("modID")))
                    If Not ldr_Row Is Nothing Then
                        ldr_Row("prID") = ldr_Saved("prID")
                        For Each ls_Right As String In ws_Rights
                            ldr_Row(ls_Right) = ClsValueParser.BooleanValue(ldr_Saved(ls_Right))
                        Next
                    End If
                Next
            End If

            ' Binding a new table rebuilds the grid columns, so wp_AddTableStyles has to reapply
            ' headers, widths and read-only state after each retrieve.
            grdRights.DataSource = odt_Rights
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            epProfileRights.SetError(cboProfile, "")
            ' Clearing reloads from the database, which discards any unsaved ticks, and then
            ' reapplies the user's rights.
            wp_Retrieve()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmProfileRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are read before wp_Retrieve runs. wp_AddTableStyles, called at the end of
            ' wp_Retrieve, needs wb_Add and wb_Modify to decide whether the columns are read-only.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub cboProfile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProfile.SelectedIndexChanged
        Try
            If wb_Loading Then Exit Sub
            epProfileRights.SetError(cboProfile, "")
            ' Each selection change made by the user reloads the grid, so unsaved edits for the
            ' previous profile are dropped.
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A ticked box goes into the table at once instead of when the cell is left.
    ''' </summary>
    Private Sub grdRights_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRights.CurrentCellDirtyStateChanged
        If grdRights.IsCurrentCellDirty Then grdRights.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_IsValid() Then
                wp_Add()
                ' Reloading after a save gives newly inserted rows their prID. A second save then
                ' updates those rows instead of inserting them again.
                wp_Retrieve()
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

    Private Sub frmProfileRights_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing the shared slot on Closing means ObjectForm no longer points at this
            ' instance.
            ObjectForm.objfrmProfileRights = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Grid Style "
    Private Sub wp_AddTableStyles()
        Try
            With grdRights
                .Columns("modID").Visible = False
                .Columns("prID").Visible = False
                .Columns("modName").HeaderText = "Module"
                .Columns("modName").Width = 300
                .Columns("modName").ReadOnly = True
                For li_Index As Integer = 0 To ws_Rights.Length - 1
                    .Columns(ws_Rights(li_Index)).HeaderText = ws_Captions(li_Index)
                    .Columns(ws_Rights(li_Index)).Width = 70
                    ' Right columns are editable when the user may add or modify, or when
                    ' gl_ProfileID is -1. The module name column stays read-only in every case.
                    .Columns(ws_Rights(li_Index)).ReadOnly = Not (wb_Add Or wb_Modify Or gl_ProfileID = -1)
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Rights Permission "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' For profile -1 the module check is skipped. wb_Add and wb_Modify then keep their
            ' current values and the Save item is left as it is, while wp_AddTableStyles still
            ' makes the columns editable.
            If Not gl_ProfileID = -1 Then
                Call gp_CheckModuleRights(eModules.Admin_ProfileRights, wb_Add, wb_Modify)
                TlStrip.Items(0).Enabled = wb_Add Or wb_Modify ''Save
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
