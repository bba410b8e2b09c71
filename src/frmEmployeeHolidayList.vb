''' <summary>
''' Lets the user pick one holiday list from the Holiday table and appends the choice as a new row
''' to a DataTable the caller supplies through the Holiday property. On load, wp_Fill binds the
''' combo box to the hlID and hlName rows and leaves nothing selected. Save runs wf_Isvalid, and
''' only when a list is chosen does wp_Add copy its ID and name into a new row and close the form.
''' The caller must set Holiday before Save, and that table needs hlID and hlName columns.
''' </summary>
Public Class frmEmployeeHolidayList : Implements IMaster
#Region "Declaration"
    Private wl_HlID As Int64
    Private odt_Holiday As DataTable
#End Region

    Public Property StaticID() As Int64
        Get
            Return wl_HlID
        End Get
        Set(ByVal Value As Int64)
            wl_HlID = Value
        End Set
    End Property

    Public Property Holiday() As DataTable
        Get
            Return odt_Holiday
        End Get
        Set(ByVal value As DataTable)
            odt_Holiday = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            ' After wp_Fill clears the selection, SelectedValue is Nothing until the user picks an
            ' item, so Save is refused until then.
            If cboEmpHld.SelectedValue = Nothing Then
                wf_Isvalid = False
                epHldEmp.SetError(cboEmpHld, "Please select a holiday list")
                cboEmpHld.Focus()
            Else
                ' Passing an empty message removes any error icon left by an earlier failed Save.
                epHldEmp.SetError(cboEmpHld, "")
            End If

            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        ' NewRow runs outside the Try, so an exception here, for example when Holiday was never
        ' set, is caught by btnSave_Click instead.
        Dim odr_Holiday As DataRow = odt_Holiday.NewRow

        Try
            ' Rows are not checked for duplicates, so saving the same list twice adds two rows.
            odr_Holiday("hlID") = cboEmpHld.SelectedValue
            odr_Holiday("hlName") = cboEmpHld.Text
            odt_Holiday.Rows.Add(odr_Holiday)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            odr_Holiday = Nothing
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
            Dim ls_SQL As String = _
                "SELECT hlID,hlName FROM Holiday"
            cboEmpHld.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboEmpHld.DisplayMember = "hlName"
            cboEmpHld.ValueMember = "hlID"

            ' Binding selects the first item by default, so the index is reset to -1 to make the
            ' user choose explicitly.
            If cboEmpHld.Items.Count > 0 Then cboEmpHld.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmEmployeeHolidayList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then wp_Add()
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
End Class
