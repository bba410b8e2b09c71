' Lets the user record a reject reason against one row of a submitted-expense DataTable that the
' caller owns. The caller sets StaticID and SubmitExpense before showing the form. On load, a
' positive ID pulls any existing reason into the text box, and Save writes the trimmed text back
' into that row's seStatusReason column. The table is changed in place, so the caller sees the
' edit after the form closes.
Option Strict Off
Option Explicit On

Public Class frmExpenseRejectReason
    Implements IMaster
    ''' <summary>
    ''' Primary-key value of the row being edited; zero or less skips loading on open.
    ''' </summary>
    Private wl_StaID As Long
    Private odt_SubExp As DataTable

    Public Property StaticID() As Long
        Get
            Return wl_StaID
        End Get
        Set(ByVal wl_StaID As Long)
            Me.wl_StaID = wl_StaID
        End Set
    End Property

    Public Property SubmitExpense() As DataTable
        Get
            Return odt_SubExp
        End Get
        Set(ByVal odt_SubExp As DataTable)
            Me.odt_SubExp = odt_SubExp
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
            Dim lo_Row As DataRow
            Dim ln_RowStart As Long

            ' Rows.Find searches by the table's primary key, so the table must have one. An
            ' unknown ID yields Nothing, IndexOf then gives -1 and Rows(-1) throws, which the
            ' Catch reports.
            lo_Row = odt_SubExp.Rows.Find(wl_StaID)
            ln_RowStart = odt_SubExp.Rows.IndexOf(lo_Row)
            odt_SubExp.Rows(ln_RowStart).Item("seStatusReason") = Trim(txtRejectReason.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try
            Dim ln_RowStart As Long
            Dim lo_Row As DataRow

            lo_Row = odt_SubExp.Rows.Find(wl_StaID)
            ln_RowStart = odt_SubExp.Rows.IndexOf(lo_Row)
            ' A missing row leaves the text box as it was.
            If ln_RowStart <> -1 Then
                ' A DBNull reason is shown as an empty box.
                If odt_SubExp.Rows(ln_RowStart).IsNull("seStatusReason") = True Then
                    txtRejectReason.Text = ""
                Else
                    txtRejectReason.Text = odt_SubExp.Rows(ln_RowStart).Item("seStatusReason")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmExpenseRejectReason_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If wl_StaID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Blank or whitespace-only input is refused and flagged on the error provider.
            If Trim(txtRejectReason.Text) <> "" Then
                wp_Edit()
                ' The form closes only if the row exists, so a failed edit keeps it open.
                If odt_SubExp.Rows.Find(wl_StaID) IsNot Nothing Then
                    Me.Close()
                End If
            Else
                epRjRsn.SetError(txtRejectReason, "Please enter reject reason")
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
