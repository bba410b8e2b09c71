' A dialog for viewing and entering the rejection reason of one submitted leave row. The caller
' sets SubmitLeave to a DataTable and StaticID to the key of the row before showing the form. On
' load, the row's current rlStatusReason is copied into the text box. On save, a non-blank reason
' is trimmed and written back into that same table object, which the caller still holds, and the
' form closes.
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms

Public Class frmLeaveRejectReason
    Implements IMaster
    ''' <summary>
    ''' Primary key value passed to Rows.Find; a value of zero or less skips retrieval on load.
    ''' </summary>
    Private wl_StaID As Long
    ''' <summary>
    ''' Rows.Find needs this table to have a primary key defined, otherwise it throws.
    ''' </summary>
    Private odt_SubLeave As DataTable

    Public Property StaticID() As Long
        Get
            Return wl_StaID
        End Get
        Set(ByVal value As Long)
            wl_StaID = value
        End Set
    End Property
    Public Property SubmitLeave() As DataTable
        Get
            Return odt_SubLeave
        End Get
        Set(ByVal value As DataTable)
            odt_SubLeave = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim ll_pk As Long

            'to get pk
            Dim dtRow As DataRow
            dtRow = odt_SubLeave.Rows.Find(wl_StaID)
            ' Rows.Find returns Nothing when no row matches, and IndexOf then gives -1.
            ll_pk = odt_SubLeave.Rows.IndexOf(dtRow)

            ' For example, "  sick  " is stored as "sick".
            odt_SubLeave.Rows(CInt(ll_pk))("rlStatusReason") = Trim(txtRejectReason.Text)
        Catch ex As Exception
            ' Rethrowing lets btnSave_Click show the message and skip Me.Close, so the form stays
            ' open.
            Throw
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ll_pk As Long
        Dim dtRow As DataRow
        Try
            dtRow = odt_SubLeave.Rows.Find(wl_StaID)
            ll_pk = odt_SubLeave.Rows.IndexOf(dtRow)

            ' When no row matches, the text box keeps whatever it already held.
            If Not ll_pk = -1 Then

                ' The DBNull test comes first because CStr throws on DBNull.
                If odt_SubLeave.Rows(CInt(ll_pk)).IsNull("rlStatusReason") Then
                    txtRejectReason.Text = ""
                Else
                    txtRejectReason.Text = CStr(odt_SubLeave.Rows(CInt(ll_pk))("rlStatusReason"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub frmLeaveRejectReason_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'retrieve only if there the related info are defined
            If wl_StaID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' A whitespace-only reason counts as blank, so the error provider flags the box and
            ' the form stays open.
            If Trim(txtRejectReason.Text) = "" Then
                epRjRsn.SetError(txtRejectReason, "Please enter the reject reason")
            Else
                wp_Edit()
                Me.Close()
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
End Class
