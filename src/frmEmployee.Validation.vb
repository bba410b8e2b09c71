' Validates the employee form's login and general fields and holds the employee ID being loaded.
' Each failing check puts a message on the epEmployee error provider next to its control, selects
' that control's tab and gives it focus. Each passing check clears that control's message.
Option Strict On

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The setter stores the value in wl_ModID, and the getter returns whatever was last stored
    ''' there.
    ''' </summary>
    Public Property LoadEmployee() As Int64
        Set(ByVal Value As Int64)
            wl_ModID = Value

        End Set
        Get

            LoadEmployee = wl_ModID

        End Get
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        ' Every check runs even after an earlier one fails, so all invalid fields show their
        ' messages at once. Later failures reselect the tab and take focus, so the last failure
        ' wins: a blank login plus a blank name leaves the General tab showing with focus on
        ' txtEmpName.
        Try
            wf_Isvalid = True

            If Trim(txtLogin.Text) = "" Then
                wf_Isvalid = False
                epEmployee.SetError(txtLogin, "Please enter the Login ID")
                utcEmployee.Tabs("Login Details").Selected = True
                txtLogin.Focus()
            Else
                epEmployee.SetError(txtLogin, "")
            End If

            If Trim(txtPassword.Text) = "" Then
                wf_Isvalid = False
                epEmployee.SetError(txtPassword, "Please enter the Password")
                utcEmployee.Tabs("Login Details").Selected = True
                txtPassword.Focus()
            Else
                epEmployee.SetError(txtPassword, "")
            End If

            If IsNothing(cboProfile.SelectedValue) = True Then
                wf_Isvalid = False
                epEmployee.SetError(cboProfile, "Please select the Profile")
                utcEmployee.Tabs("Login Details").Selected = True
                cboProfile.Focus()
            Else
                epEmployee.SetError(cboProfile, "")
            End If

            ' The dates are compared only when the leave date's checkbox is ticked. Equal dates
            ' pass because the test is a strict less-than. When the box is unticked, any message
            ' already on dtpLeaveDate is left as it was.
            If dtpLeaveDate.Checked = True Then
                If dtpLeaveDate.Value < dtpJoinDate.Value Then
                    wf_Isvalid = False
                    epEmployee.SetError(dtpLeaveDate, "Please enter Leaving Date greater than Joining Date")
                    dtpLeaveDate.Focus()
                    utcEmployee.Tabs("General").Selected = True
                Else
                    epEmployee.SetError(dtpLeaveDate, "")
                End If
            End If

            If Trim(txtEmpName.Text) = "" Then
                wf_Isvalid = False
                epEmployee.SetError(txtEmpName, "Please enter the Name")
                utcEmployee.Tabs("General").Selected = True
                txtEmpName.Focus()
            Else
                epEmployee.SetError(txtEmpName, "")
            End If
            If wf_Isvalid = False Then

                wf_Isvalid = False
                Exit Function
            Else
                wf_Isvalid = True
            End If

        Catch ex As Exception

            ' An exception shows a critical message box titled TimeTracker rather than passing the
            ' error to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Function

End Class
