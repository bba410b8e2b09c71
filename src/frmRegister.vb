' Shows and manages the product license held in the shared og_License object. On load the form
' applies module rights, fills in the product details and the count of active employees, and, when
' a license object exists, calls wp_Register. wp_Register either fills the fields through
' wp_Retrieve and locks the form with wp_SetControlRegister, or leaves the entry fields open for a
' new registration. Register, Update and the two surrender-key menu items each change og_License
' first and then re-run wp_SetControlRegister. That way buttons, menu items, labels and read-only
' state always follow the latest license state.
Imports System.ComponentModel
Public Class frmRegister
#Region "Form Variables"
    ''' <summary>
    ''' Rights flags filled by gp_CheckModuleRights in wp_CheckRightsOnLoad; only wb_Add and
    ''' wb_Modify are read on this form.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Modify As Boolean
    Dim wb_Delete As Boolean
#End Region


    ''' <summary>
    ''' Rights are applied first and license state second, so where both set the Register or Update
    ''' button, the license-based setting from wp_Register is the one that stays.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_CheckRightsOnLoad()
            txtprodname.Text = Product_Name
            txtversion.Text = Product_Version
            txtEdition.Text = Product_Edition

            ' The user count defaults to the number of active employees;
            ' ClsValueParser.BooleanValue(True) supplies the form of true that the query text
            ' needs.
            Dim lsSQL As String = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
            txtusernos.Text = clsDataStore.Access.GetSingleValue(lsSQL)
            ' The first license type is preselected so an unregistered product has a value to
            ' submit.
            cmblictype.SelectedIndex = 0
            If Not og_License Is Nothing Then
                Call wp_Register()
                txtStatus.Text = og_License.Status
            End If
            ' A non-empty status switches the status and notes rows and the three buttons to the
            ' compact layout, the same positions wp_SetControlRegister ends with.
            If og_License.Status <> "" Then
                lblStatus.Location = New Point(41, 367)
                txtStatus.Location = New Point(168, 368)
                lblNotes.Location = New Point(41, 397)
                txtNotes.Location = New Point(168, 398)
                btnRegister.Location = New Point(168, 503)
                btnUpdate.Location = New Point(250, 502)
                btnmoredetails.Location = New Point(359, 499)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Registration frmRegister_Load")
        Finally

        End Try
        ' Placed after the Try block so the cursor is restored even when an error message was
        ' shown.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Chooses between display mode and entry mode from IsRegistered. In display mode the combo
    ''' switches to DropDown style so wp_Retrieve can set its Text to any stored license type, not
    ''' only a listed item. In entry mode only Register stays usable.
    ''' </summary>
    Private Sub wp_Register()
        If og_License.IsRegistered() Then
            cmblictype.DropDownStyle = ComboBoxStyle.DropDown
            Call wp_Retrieve()
            Call wp_SetControlRegister()
        Else
            txtprodcode.Text = "Unregistered Product"
            btnRegister.Enabled = True
            btnUpdate.Enabled = False
            tsmGenerateSurrenderKey.Enabled = False
            tsmUpdateSurrenderKey.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into registered display mode and derives button, menu and label states from
    ''' the license flags. Later checks deliberately override earlier ones. Example: an active, not
    ''' surrendered, expired license of type 4 first gets Generate Surrender Key enabled, then has
    ''' it disabled by the expiry check; the expiry text is skipped for type 4 and lblAMCExpired is
    ''' shown instead.
    ''' </summary>
    Private Sub wp_SetControlRegister()
        Try
            btnRegister.Enabled = False
            cmblictype.Visible = False
            txtlicensetype.Visible = True
            ' The read-only text box displays the license type in place of the hidden, disabled
            ' combo.
            txtlicensetype.Location = New Point(558, 155)

            If og_License.IsSurrendered() Then
                btnUpdate.Enabled = False
                tsmGenerateSurrenderKey.Enabled = False
                tsmUpdateSurrenderKey.Enabled = True
                lblProductUpdate.Text = "Your license key has been surrendered"
                lblProductUpdate.ForeColor = Color.Red
                lblProductUpdate.Visible = True
            Else
                tsmUpdateSurrenderKey.Enabled = False
                btnUpdate.Enabled = True
                tsmGenerateSurrenderKey.Enabled = True
                ' The label reports whether the license detail needs updating, in red, or is
                ' current, in green.
                If og_License.NeedsUpdate Then
                    lblProductUpdate.Text = "Your license detail is not updated,Click on update"
                    lblProductUpdate.ForeColor = Color.Red
                    lblProductUpdate.Visible = True
                ElseIf Not og_License.NeedsUpdate Then
                    lblProductUpdate.Text = "License detail is upto date."
                    lblProductUpdate.ForeColor = Color.Green
                    lblProductUpdate.Visible = True
                End If
            End If

            ' Only controls placed directly on the form are visited, so text boxes inside panels
            ' or group boxes keep their ReadOnly setting.
            For Each tb As Control In Controls
                If TypeOf tb Is TextBox Then
                    DirectCast(tb, TextBox).ReadOnly = True
                End If
            Next
            cmblictype.Enabled = False

            ' The first-purchase choice and the old product code only matter before registration,
            ' so they are hidden here.
            rdoYes.Visible = False
            rdoNo.Visible = False
            lbloldprodcode.Visible = False
            txtoldprodcode.Visible = False
            lblfirstbuy.Visible = False
            lblStatus.Visible = True
            txtStatus.Visible = True
            ' Two sets of positions follow; the second set is the one that takes effect.
            lblStatus.Location = New Point(56, 489)
            txtStatus.Location = New Point(181, 489)
            lblNotes.Location = New Point(56, 520)
            txtNotes.Location = New Point(181, 520)
            btnRegister.Location = New Point(181, 620)
            btnUpdate.Location = New Point(265, 620)
            btnmoredetails.Location = New Point(374, 620)
            lblStatus.Location = New Point(41, 367)
            txtStatus.Location = New Point(168, 368)
            lblNotes.Location = New Point(41, 397)
            txtNotes.Location = New Point(168, 398)
            btnRegister.Location = New Point(168, 503)
            btnUpdate.Location = New Point(250, 502)
            btnmoredetails.Location = New Point(359, 499)
            If og_License.IsBlocked Then
                tsmGenerateSurrenderKey.Enabled = False
                tsmUpdateSurrenderKey.Enabled = False
            End If
            ' This warning appears every time the method runs while the license is not valid,
            ' including after Update and the surrender actions.
            If Not og_License.IsValid Then
                MsgBox("Your product license is blocked.Please contact Contoso Ltd", MsgBoxStyle.Critical)
            End If
            ' License types 1 and 3 never allow generating a surrender key, whatever the earlier
            ' branches set.
            If lg_LicenseType = 3 Or lg_LicenseType = 1 Then
                tsmGenerateSurrenderKey.Enabled = False
            End If
            If og_License.IsExpired Then
                tsmGenerateSurrenderKey.Enabled = False
                If lg_LicenseType <> 4 Then
                    lblProductUpdate.Text = "Your product license has expired." & vbCrLf & "To renew license please contact Contoso Ltd "
                    lblProductUpdate.ForeColor = Color.Red
                    lblProductUpdate.Visible = True
                End If
            End If

            If lg_LicenseType = 4 Then
                If og_License.IsExpired Then
                    lblAMCExpired.Visible = True
                Else
                    lblAMCExpired.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Register wp_SetControlRegister")
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when wf_IsValid passes. Each field is trimmed and has single quotes doubled, the
    ''' way SQL string literals escape them, before it is copied into og_License. wp_Register then
    ''' switches the form to display mode. An exception from Register skips both the mode switch and
    ''' the success message.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() Then
                og_License.Customername = Trim(txtcusname.Text.Replace("'", "''"))
                og_License.ContactPerson = Trim(txtContactPerson.Text.Replace("'", "''"))
                og_License.Address = Trim(txtaddress.Text.Replace("'", "''"))
                og_License.Telephone = Trim(txttelephone.Text.Replace("'", "''"))
                og_License.Mobile = Trim(txtMobile.Text.Replace("'", "''"))
                og_License.Email = Trim(txtemail.Text.Replace("'", "''"))
                og_License.Website = Trim(txtWebsite.Text.Replace("'", "''"))
                og_License.Productname = Trim(txtprodname.Text.Replace("'", "''"))
                og_License.ProductEdition = Trim(txtEdition.Text.Replace("'", "''"))
                og_License.ProductVersion = Trim(txtversion.Text.Replace("'", "''"))
                og_License.LicenseType = cmblictype.Text
                ' CLng cannot fail here because wf_IsValid already required a numeric value above
                ' zero; a fractional entry is rounded, so 2.6 becomes 3.
                og_License.NoOfUsers = CLng(txtusernos.Text)
                ' The old product code is copied even when rdoYes is chosen; wf_IsValid only
                ' requires it when rdoNo is checked.
                og_License.OldProductCode = Trim(txtoldprodcode.Text.Replace("'", "''"))
                og_License.Notes = Trim(txtNotes.Text.Replace("'", "''"))

                og_License.Register()
                wp_Register()
                MsgBox("Registered Successfully", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Register  btnRegister_Click")
        Finally

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Copies the license into the fields. The product code is shown as CusID, a dot, then ProID,
    ''' so CusID 12 and ProID 5 display as 12.5. The expiry date is written as dd MMM yyyy only when
    ''' IsDate accepts it; otherwise the expiry box keeps its previous text.
    ''' </summary>
    Private Sub wp_Retrieve()

        txtprodcode.Text = og_License.CusID & "." & og_License.ProID
        txtcusname.Text = og_License.Customername
        txtContactPerson.Text = og_License.ContactPerson
        txtaddress.Text = og_License.Address
        txttelephone.Text = og_License.Telephone
        txtMobile.Text = og_License.Mobile
        txtemail.Text = og_License.Email
        txtWebsite.Text = og_License.Website
        txtprodname.Text = og_License.Productname
        txtEdition.Text = og_License.ProductEdition
        txtversion.Text = og_License.ProductVersion
        cmblictype.Text = og_License.LicenseType
        txtusernos.Text = og_License.NoOfUsers
        txtlicensetype.Text = og_License.LicenseType
        If IsDate(og_License.ExpiryDate) Then
            txtexpirydate.Text = Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
        End If
        txtNotes.Text = og_License.Notes
        txtStatus.Text = og_License.Status

    End Sub
    ''' <summary>
    ''' Acts only when NeedsUpdate is true. UpdateLocalDB refreshes the license, the fields are
    ''' refilled the same way wp_Retrieve fills them, and wp_SetControlRegister recomputes states so
    ''' the update label turns green when the license is current.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If og_License.NeedsUpdate Then
                og_License.UpdateLocalDB()
                txtprodcode.Text = og_License.CusID & "." & og_License.ProID
                txtcusname.Text = og_License.Customername
                txtContactPerson.Text = og_License.ContactPerson
                txtaddress.Text = og_License.Address
                txttelephone.Text = og_License.Telephone
                txtMobile.Text = og_License.Mobile
                txtemail.Text = og_License.Email
                txtWebsite.Text = og_License.Website
                txtprodname.Text = og_License.Productname
                txtEdition.Text = og_License.ProductEdition
                txtversion.Text = og_License.ProductVersion
                cmblictype.Text = og_License.LicenseType
                txtusernos.Text = og_License.NoOfUsers
                If IsDate(og_License.ExpiryDate) Then
                    txtexpirydate.Text = Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
                End If
                txtNotes.Text = og_License.Notes
                txtStatus.Text = og_License.Status
                txtlicensetype.Text = og_License.LicenseType
                Call wp_SetControlRegister()
                MsgBox("Updated")
            Else
                MsgBox("License is upto date")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' rdoNo enables the old product code box and rdoYes disables it; wf_IsValid requires the code
    ''' only while rdoNo is checked.
    ''' </summary>
    Private Sub rdoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNo.Click
        txtoldprodcode.Enabled = True
    End Sub

    Private Sub rdoYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYes.Click
        txtoldprodcode.Enabled = False
    End Sub

    ''' <summary>
    ''' Refuses to surrender an inactive license and asks for confirmation first. An empty key from
    ''' SurrenderKeyNow leaves the form unchanged. On success the status is refreshed, the key is
    ''' shown to the user, and the controls are recomputed so the form reflects the surrendered
    ''' state.
    ''' </summary>
    Private Sub GenerateSurrenderKeytsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGenerateSurrenderKey.Click
        Try
            Dim lg_result As MsgBoxResult
            Dim ls_SurrenderKey As String = ""
            If Not og_License.IsActive Then
                MsgBox("You would not be able to surrender the key, Your License is " & og_License.Status & vbNewLine & "Please contact Contoso Ltd for more details", MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End If
            lg_result = MsgBox("Do you wish to surrender your License Key", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Surrender Key")
            If lg_result = MsgBoxResult.Yes Then
                ls_SurrenderKey = og_License.SurrenderKeyNow()
                If ls_SurrenderKey <> "" Then
                    txtStatus.Text = og_License.Status
                    ' The clipboard is cleared before the message and filled only after the user
                    ' closes it, so the key is on the clipboard once the dialog is gone.
                    Clipboard.Clear()
                    MsgBox("Surrender key is required for activating the license post format." + vbNewLine + " Kindly copy the Surrender Key" + vbNewLine + ls_SurrenderKey, MsgBoxStyle.Information, "Surrender Key")
                    Clipboard.SetText(ls_SurrenderKey)
                    Call wp_SetControlRegister()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker : GenerateSurrenderKeytsm_Click")
        End Try
    End Sub

    ''' <summary>
    ''' InputBox returns an empty string on Cancel, so cancelling does nothing. A key accepted by
    ''' RevokeSurrenderKey refreshes the status and recomputes the controls; a rejected key only
    ''' shows an error.
    ''' </summary>
    Private Sub UpdateSurrenderKeytsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpdateSurrenderKey.Click
        Try
            Dim ls_key As String = InputBox("Enter your Surrender Key", "Surrender Key")
            If ls_key <> "" Then
                If og_License.RevokeSurrenderKey(ls_key) Then
                    txtStatus.Text = og_License.Status
                    MsgBox("Successfully Updated", MsgBoxStyle.Information)
                    Call wp_SetControlRegister()
                Else
                    MsgBox("Invalid Key", MsgBoxStyle.Critical)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker : UpdateSurrenderKeytsm_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the cmsMore context menu just inside the top-left corner of the button, offset by 2
    ''' pixels on each axis.
    ''' </summary>
    Private Sub btnmoredetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoredetails.Click
        Try
            Dim llPoint As New Point
            llPoint.X = 2
            llPoint.Y = 2
            cmsMore.Show(btnmoredetails, llPoint)
            llPoint = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub
    ''' <summary>
    ''' Checks every required field instead of stopping at the first failure, so all error icons
    ''' appear at once. Each failure calls Focus, so the last failing field ends with the focus;
    ''' with an empty name and an empty email, the email box is focused. Passing fields have their
    ''' error text cleared.
    ''' </summary>
    Private Function wf_IsValid() As Boolean
        Try
            wf_IsValid = True
            If Trim(txtcusname.Text) = "" Then
                wf_IsValid = False
                epRL.SetError(txtcusname, "Please enter Company Name")
                txtcusname.Focus()
            Else
                epRL.SetError(txtcusname, "")
            End If
            If Trim(txtContactPerson.Text) = "" Then
                wf_IsValid = False
                epRL.SetError(txtContactPerson, "Please enter Contact Person")
                txtContactPerson.Focus()
            Else
                epRL.SetError(txtContactPerson, "")
            End If
            If Trim(txtaddress.Text) = "" Then
                wf_IsValid = False
                epRL.SetError(txtaddress, "Please enter Address")
                txtaddress.Focus()
            Else
                epRL.SetError(txtaddress, "")
            End If
            If Trim(txttelephone.Text) = "" Then
                wf_IsValid = False
                epRL.SetError(txttelephone, "Please enter Telephone no.")
                txttelephone.Focus()
            Else
                epRL.SetError(txttelephone, "")
            End If
            If Trim(txtemail.Text) = "" Then
                wf_IsValid = False
                epRL.SetError(txtemail, "Please enter Email")
                txtemail.Focus()
            Else
                epRL.SetError(txtemail, "")
            End If

            ' IsNumeric is tested before CDbl so the conversion below only runs on numeric text; a
            ' value of 0 or -1 then fails the second check.
            If Not IsNumeric(txtusernos.Text) Then
                wf_IsValid = False
                epRL.SetError(txtusernos, "Please enter No Of User(s)")
                txtusernos.Focus()
            Else
                epRL.SetError(txtusernos, "")
                If CDbl(txtusernos.Text) <= 0 Then
                    wf_IsValid = False
                    epRL.SetError(txtusernos, "Please enter No of User(s) greater than zero")
                    txtusernos.Focus()
                Else
                    epRL.SetError(txtusernos, "")
                End If
            End If
            ' The existing product code is required only when rdoNo is checked; otherwise any
            ' earlier error on that box is cleared.
            If rdoNo.Checked Then
                If Trim(txtoldprodcode.Text) = "" Then
                    wf_IsValid = False
                    epRL.SetError(txtoldprodcode, "Please enter Existing Product Code")
                    txtoldprodcode.Focus()
                Else
                    epRL.SetError(txtoldprodcode, "")
                End If
            Else
                epRL.SetError(txtoldprodcode, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function
    ''' <summary>
    ''' Rights are looked up only when gl_ProfileID is not -1; with -1 both buttons keep whatever
    ''' state they already had. Each flag maps directly to one button's Enabled state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                Call gp_CheckModuleRights(53, wb_Add, wb_Modify, wb_Delete)
                If wb_Add = True Then
                    btnRegister.Enabled = True
                Else
                    btnRegister.Enabled = False
                End If
                If wb_Modify = True Then
                    btnUpdate.Enabled = True
                Else
                    btnUpdate.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub cmsMore_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsMore.Opening

    End Sub
End Class
