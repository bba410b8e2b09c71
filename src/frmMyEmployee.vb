''' <summary>
''' Edits one Employee row, the one with empID 1, through three text boxes: name, cost per hour and
''' bill per hour. When the form loads, wp_Retrieve reads that row into the boxes. The Save button
''' runs wp_Save, which checks the input with wf_Isvalid, writes the row with an SQL UPDATE in
''' wp_Edit, clears the error icons and reads the row again. Closing the form sets the shared
''' ObjectForm.objfrmMyEmployee reference to Nothing. Each method catches its own exceptions and
''' shows them in a critical message box titled TimeTracker.
''' </summary>
Public Class frmMyEmployee
    Implements IMaster

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "IMaster Members"

    ''' <summary>
    ''' Checks all three fields rather than stopping at the first failure, so every error icon shows
    ''' at once. Each failure calls Focus, so focus ends on the last failing box. Returns True only
    ''' when all three checks pass.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            If Trim(txtEmpName.Text) = "" Then
                wf_Isvalid = False
                epEmployee.SetError(txtEmpName, "Please enter a Employee Name")
                txtEmpName.Focus()
            Else
                epEmployee.SetError(txtEmpName, "")
            End If

            ' IsNumeric accepts text such as "12.5" and rejects "abc" or an empty string.
            If txtCost.Text = "" Or Not IsNumeric(txtCost.Text) Then
                wf_Isvalid = False
                epEmployee.SetError(txtCost, "Please enter the Amount in Numeric form")
                txtCost.Focus()
            Else
                epEmployee.SetError(txtCost, "")
            End If

            If txtBillPerHr.Text = "" Or Not IsNumeric(txtBillPerHr.Text) Then
                wf_Isvalid = False
                epEmployee.SetError(txtBillPerHr, "Please enter the Amount in Numeric form")
                txtBillPerHr.Focus()
            Else
                epEmployee.SetError(txtBillPerHr, "")
            End If

            ' Leaving early keeps the False result; otherwise the next assignment sets True.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Public Sub wp_Add() Implements IMaster.wp_Add
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the error icons and leaves the box contents as they are; wp_Save then refills
    ''' the boxes through wp_Retrieve.
    ''' </summary>
    Public Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            epEmployee.SetError(txtEmpName, "")
            epEmployee.SetError(txtCost, "")
            epEmployee.SetError(txtBillPerHr, "")
            txtEmpName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Delete() Implements IMaster.wp_Delete
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the UPDATE as literal SQL text. An empty name becomes "" and an empty amount becomes
    ''' 0. Single quotes are doubled, so O'Neil is written as O''Neil and stays inside the string
    ''' literal.
    ''' </summary>
    Public Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim lc_strName As String
            Dim llng_PerCost As Decimal
            Dim llng_PerBill As Decimal
            If txtEmpName.Text = "" Then
                lc_strName = ""
            Else
                lc_strName = Trim(txtEmpName.Text.Replace("'", "''"))
            End If
            If txtCost.Text = "" Then
                llng_PerCost = 0D
            Else
                ' CDec parses the text with the current culture.
                llng_PerCost = CDec(Trim(txtCost.Text.Replace("'", "''")))
            End If
            If txtBillPerHr.Text = "" Then
                llng_PerBill = 0D
            Else
                llng_PerBill = CDec(Trim(txtBillPerHr.Text.Replace("'", "''")))
            End If
            Dim lc_strSQL As String
            ' Writing the amounts with the invariant culture puts a dot in the SQL: 12,5 typed
            ' under a comma culture becomes 12.5. The row is always empID 1, the same row
            ' wp_Retrieve selects.
            lc_strSQL = "Update Employee set empName='" & lc_strName & "', empPerHour= " & llng_PerCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",empBillPerHour=" & llng_PerBill.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where empID = " & 1
            clsDataStore.Access.UpdateStatement(lc_strSQL)

            ' This message appears only if UpdateStatement returned without throwing.
            MsgBox("Records Saved !!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "TimeTracker")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try
            Dim lc_dt As New DataTable
            Dim lc_strSQL As String = "SELECT empName,empPerHour,empBillPerHour FROM Employee WHERE empID = 1"
            clsDataStore.Access.FillStatement(lc_strSQL, lc_dt)
            ' If no row is found, the boxes keep whatever text they already hold.
            If lc_dt.Rows.Count > 0 Then
                If lc_dt.Rows(0).IsNull("empName") Then
                    txtEmpName.Text = ""
                Else
                    txtEmpName.Text = CStr(lc_dt.Rows(0).Item("empName"))
                End If

                ' A null amount is shown as "0", so it passes wf_Isvalid on the next save.
                If lc_dt.Rows(0).IsNull("empPerHour") Then
                    txtCost.Text = CStr(0)
                Else
                    txtCost.Text = CStr(lc_dt.Rows(0).Item("empPerHour"))
                End If

                If lc_dt.Rows(0).IsNull("empBillPerHour") Then
                    txtBillPerHr.Text = CStr(0)
                Else
                    txtBillPerHr.Text = CStr(lc_dt.Rows(0).Item("empBillPerHour"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The order matters: wp_Edit writes the row, wp_Clear removes the error icons and wp_Retrieve
    ''' reloads the stored values, such as a trimmed name. wp_Edit catches its own exceptions, so
    ''' the last two calls still run after a failed update.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() Then
                wp_Edit()

                wp_Clear()

                wp_Retrieve()

            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmMyEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmEmployee_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Releases the shared reference to this form while it closes.
            ObjectForm.objfrmMyEmployee = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
