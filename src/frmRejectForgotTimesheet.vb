''' <summary>
''' Lets the user view and set a reject reason held in the ftrStatusReason column of one row of a
''' table the caller supplies. The caller sets StaticID and ForgotTimesheet before the form loads.
''' On load, a positive ID makes wp_Retrieve find that row by primary key and copy its reason into
''' the text box. Save rejects a blank reason with an error-provider mark. Otherwise wp_Edit writes
''' the trimmed text back into the same row of the caller's table and the form closes.
''' </summary>
Public Class frmRejectForgotTimesheet
    Implements IMaster

    ''' <summary>
    ''' Key value passed to Rows.Find, so it must match the table's primary key; zero or less skips
    ''' loading.
    ''' </summary>
    Private wl_StaID As Long
    Private odt_FrtTms As DataTable

    Public Property StaticID() As Long
        Get
            StaticID = wl_StaID
        End Get
        Set(ByVal Value As Long)
            wl_StaID = Value
        End Set
    End Property

    Public Property ForgotTimesheet() As DataTable
        Get
            ForgotTimesheet = odt_FrtTms
        End Get
        Set(ByVal Value As DataTable)
            odt_FrtTms = Value
        End Set
    End Property

    Private Function IMaster_wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub IMaster_wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub IMaster_wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub IMaster_wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub IMaster_wp_Edit() Implements IMaster.wp_Edit
        Dim ldr_Row As DataRow
        Dim ll_index As Long

        Try

            ' Rows.Find throws if the table has no primary key. If no row matches, Find gives
            ' Nothing and IndexOf gives -1, so Rows(-1) throws and the message box reports it.
            ldr_Row = odt_FrtTms.Rows.Find(wl_StaID)
            ll_index = odt_FrtTms.Rows.IndexOf(ldr_Row)

            odt_FrtTms.Rows(ll_index)("ftrStatusReason") = Trim(txtRejectReason.Text)

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub IMaster_wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub IMaster_wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldr_Row As DataRow
        Dim ll_index As Long

        Try
            ldr_Row = odt_FrtTms.Rows.Find(wl_StaID)

            ll_index = odt_FrtTms.Rows.IndexOf(ldr_Row)

            ' -1 means no matching row, so the box keeps its initial text.
            If ll_index <> -1 Then
                ' The null check avoids assigning DBNull to the text box.
                If odt_FrtTms.Rows(ll_index).IsNull("ftrStatusReason") Then
                    txtRejectReason.Text = ""
                Else
                    txtRejectReason.Text = odt_FrtTms.Rows(ll_index)("ftrStatusReason")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmRejectForgotTimesheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If wl_StaID > 0 Then
                IMaster_wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Trimming means a reason made only of spaces counts as blank.
            If Trim(txtRejectReason.Text) <> "" Then
                IMaster_wp_Edit()
                Me.Close()
            Else
                epRjReason.SetError(txtRejectReason, "Please enter the reject reason")
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closes without calling wp_Edit, so the row keeps its previous reason.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
