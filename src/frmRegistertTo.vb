' Shows and saves the single LicensedTo row whose licID is 1. Loading the form calls wp_Fill,
' which reads that row into the text boxes. The Save button calls wp_Edit, which writes the edited
' text back with an UPDATE; when at least one row changes, it calls wp_Fill again so the boxes
' show what was stored. Closing the form clears its entry in ObjectForm. Each step reports errors
' in a message box instead of passing them on.
Partial Public Class frmRegistertTo
    Implements IMaster

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lngSaved As Long
        Dim strSQL As String

        Try
            ' Each value has its single quotes doubled so it stays inside its SQL string literal,
            ' and is then trimmed; for example, " O'Brien " becomes O''Brien. licMaxUser and
            ' licExpiryDate are not part of this statement, so edits to the user count and expiry
            ' boxes are never written back.
            strSQL = "UPDATE LicensedTo SET licCode='" & Trim(txtCode.Text.Replace("'", "''")) & "', " & _
                    "licContactPerson='" & Trim(txtContactPerson.Text.Replace("'", "''")) & "', " & _
                    "licName='" & Trim(txtName.Text.Replace("'", "''")) & "', " & _
                    "licAddress='" & Trim(txtAddress.Text.Replace("'", "''")) & "', " & _
                    "licCountry='" & Trim(txtCountry.Text.Replace("'", "''")) & "', " & _
                    "licTelephoneNo='" & Trim(txtTelephone.Text.Replace("'", "''")) & "', " & _
                    "licEmail='" & Trim(txtEmail.Text.Replace("'", "''")) & "', " & _
                    "licwebsite='" & Trim(txtWebsite.Text.Replace("'", "''")) & "' " & _
                    "WHERE licID = 1"

            lngSaved = clsDataStore.Access.UpdateStatement(strSQL)

            ' The confirmation and reload happen only when UpdateStatement returns a positive
            ' count. A count of zero, such as when no row has licID 1, shows no message at all.
            If lngSaved > 0 Then
                MsgBox("Record Saved.", MsgBoxStyle.Information, "TimeTracker")
                wp_Fill()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim strSQL As String
        Dim tblData As New DataTable
        Dim lngEdition As Long

        Try

            strSQL = "SELECT licCode,licContactPerson,licName,licAddress,  " & _
                     "licCountry,licTelephoneNo,licEmail,licwebsite,licMaxUser,licExpiryDate " & _
                     " FROM LicensedTo WHERE licID = 1 "

            tblData = clsDataStore.Access.FillStatement(strSQL)

            ' With no matching row, the boxes keep whatever text they already had. Each line turns
            ' a database null into an empty string and otherwise shows the stored value as text.
            If tblData.Rows.Count > 0 Then
                txtCode.Text = IIf(IsDBNull(tblData.Rows(0).Item("licCode")), "", tblData.Rows(0).Item("licCode"))
                txtContactPerson.Text = IIf(IsDBNull(tblData.Rows(0).Item("licContactPerson")), "", tblData.Rows(0).Item("licContactPerson"))
                txtName.Text = IIf(IsDBNull(tblData.Rows(0).Item("licName")), "", tblData.Rows(0).Item("licName"))
                txtAddress.Text = IIf(IsDBNull(tblData.Rows(0).Item("licAddress")), "", tblData.Rows(0).Item("licAddress"))
                txtCountry.Text = IIf(IsDBNull(tblData.Rows(0).Item("licCountry")), "", tblData.Rows(0).Item("licCountry"))
                txtTelephone.Text = IIf(IsDBNull(tblData.Rows(0).Item("licTelephoneNo")), "", tblData.Rows(0).Item("licTelephoneNo"))
                txtEmail.Text = IIf(IsDBNull(tblData.Rows(0).Item("licEmail")), "", tblData.Rows(0).Item("licEmail"))
                txtWebsite.Text = IIf(IsDBNull(tblData.Rows(0).Item("licwebsite")), "", tblData.Rows(0).Item("licwebsite"))
                txtNoOfUser.Text = IIf(IsDBNull(tblData.Rows(0).Item("licMaxUser")), "", tblData.Rows(0).Item("licMaxUser"))
                txtExpiryDate.Text = IIf(IsDBNull(tblData.Rows(0).Item("licExpiryDate")), "", tblData.Rows(0).Item("licExpiryDate"))
            End If

            ' Edition 3 or 4 overwrites the stored licMaxUser with Unlimited. This check runs even
            ' when no row was found, so the box can read Unlimited while the other boxes stay
            ' empty.
            lngEdition = lg_Edition
            Select Case lngEdition
                Case 3, 4
                    txtNoOfUser.Text = "Unlimited"

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmRegistertTo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clears the reference to this form held in ObjectForm once the form has closed.
            ObjectForm.objfrmregisterTo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmRegistertTo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cursor is set back to the arrow after the Try block, so it is restored whether or
        ' not loading raised an error.
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Edit()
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
