''' <summary>
''' Lets the user edit one timesheet's notes and save them to the Timesheet table. On load, the text
''' box is copied from the notes field of the open timesheet form. Save runs wp_Edit only once
''' TimesheetID is above zero, then closes the form. wp_Edit trims the text, doubles single quotes
''' and sends an UPDATE keyed on that ID. Errors are shown in a message box rather than raised.
''' </summary>
Public Class frmTimesheetNotes
    Implements IMaster

    ''' <summary>
    ''' Stays 0 until the caller sets TimesheetID, and while it is 0 Save does nothing.
    ''' </summary>
    Private wl_TmID As Long

    Public Property TimesheetID() As Long
        Get
            TimesheetID = wl_TmID
        End Get
        Set(ByVal Value As Long)
            wl_TmID = Value
        End Set
    End Property

#Region "iMaster Implementation"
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
            'Save notes to Timesheet table
            Dim as_Notes As String
            If Trim(Me.txtNotes.Text) = "" Then
                as_Notes = ""
            Else
                ' Doubling quotes keeps them inside the SQL string literal, so O'Brien is written
                ' as O''Brien.
                as_Notes = Trim(Me.txtNotes.Text.Replace("'", "''"))
            End If
            Dim ls_SQL As String = "UPDATE Timesheet SET tmNotes = '" & as_Notes & "' WHERE tmID = " & wl_TmID
            clsDataStore.Access.UpdateStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
    End Sub
#End Region

    Private Sub frmTimesheetNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Populate notes text box
            Me.txtNotes.Text = ObjectForm.objfrmTimeSheet.uteNotes.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' With an ID of zero or less, nothing is saved and the form stays open.
            If wl_TmID > 0 Then
                'Save notes
                Me.wp_Edit()
                ' wp_Edit catches its own errors, so the form closes here even when the update
                ' failed.
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            'Close form
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
