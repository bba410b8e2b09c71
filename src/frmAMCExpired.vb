' Warns that a support contract (AMC) or license is close to expiry, due today or already past,
' choosing the title and bullet text from lg_LicenseType and og_License.GetExpiryDays. For an
' expired GroupWare contract, Load starts tmAMC instead of enabling I Agree at once. Each tick
' lowers wl_Wait, and the button is enabled when the count reaches zero. I Agree then opens either
' the setup wizard or the main window, depending on whether any Task rows exist. Update Now opens
' registration only for users with registration rights, and every handler reports exceptions in a
' message box.
Option Strict Off
Option Explicit On

Imports GalbetiaKey
Imports GalbetiaKey.GalbetiaLicense
Imports Galbetia

Public Class frmAMCExpired
    ''' <summary>
    ''' Ticks left before I Agree is enabled for an expired GroupWare contract. With the starting
    ''' value 3, the button unlocks on the third tick.
    ''' </summary>
    Dim wl_Wait As Int64 = 3
    Private Sub btnIAgree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIAgree.Click
        Try
            Dim lo_cmd As DataCommand = New clsDataStore.Access
            Dim ls_Sql As String
            ls_Sql = "SELECT COUNT(tsID) FROM Task"
            ' A count of zero tasks sends the user to frmWizard. Any other count goes straight to
            ' ow_Main.
            Dim lo_TaskCount As Int64 = lo_cmd.GetSingleValue(ls_Sql)
            If lo_TaskCount = 0 Then
                ' The form is hidden before the modal ShowDialog call so the warning does not stay
                ' visible behind the wizard while it blocks.
                Me.Hide()
                objfrmWizard = New frmWizard
                objfrmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    Private Sub frmAMCExpired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Select Case lg_LicenseType
                Case LicenseType.GroupWare
                    ' Only 1 to 30 days gives the countdown text; for example, 12 gives "Your AMC
                    ' will expire in 12 day(s)". Values above 30 match no branch, so the labels
                    ' keep their design-time text. Because And does not short-circuit,
                    ' GetExpiryDays is called for both tests.
                    If og_License.GetExpiryDays <= 30 And og_License.GetExpiryDays > 0 Then
                        lblTitle.Text = "Your AMC will expire in " & og_License.GetExpiryDays & " day(s)"
                        lblText.Text = "-  Your standard support would expire in " & og_License.GetExpiryDays & " days " & vbCrLf & _
                        "-  You would not be entitled for Free Email, telephone,remote                support and version upgrades " & vbCrLf & _
                        "-  We request you to renew your AMC to get standard support and        free upgrade" & vbCrLf & _
                       "-  Contact Brightfield Software to renew your AMC" & vbCrLf & _
                       "-  If you have already renewed your license click on 'Update Now'" & vbCrLf & _
                       "-  Click on 'I Agree' to continue"
                        btnIAgree.Enabled = True
                    ElseIf og_License.GetExpiryDays = 0 Then
                        lblTitle.Text = "Your AMC will expire TODAY"
                        lblText.Text = "-  Your standard support will expire today " & vbCrLf & _
                        "-  You would not be entitled for Free Email, telephone, remote               support and version upgrades " & vbCrLf & _
                        "-  We request you to renew your AMC to get standard support and        free upgrade" & vbCrLf & _
                       "-  Contact Brightfield Software to renew your AMC" & vbCrLf & _
                       "-  If you have already renewed your license click on 'Update Now'" & vbCrLf & _
                       "-  Click on 'I Agree' to continue"

                        btnIAgree.Enabled = True
                    ElseIf og_License.GetExpiryDays < 0 Then
                        lblTitle.Text = "Your AMC expired"
                        lblText.Text = "-  Your standard support expired " & vbCrLf & _
                        "-  You would not be entitled for Free Email, telephone, remote               support and version upgrades " & vbCrLf & _
                        "-  We request you to renew your AMC to get standard support and        free upgrade" & vbCrLf & _
                       "-  Contact Brightfield Software to renew your AMC" & vbCrLf & _
                       "-  If you have already renewed your license click on 'Update Now'" & vbCrLf & _
                       "-  Click on 'I Agree' to continue"
                        tmAMC.Start()
                    End If
                ' Non-GroupWare licenses have only the upcoming and today branches. A negative day
                ' count leaves both labels unchanged and does not enable I Agree in this handler.
                Case Else
                    If og_License.GetExpiryDays <= 30 And og_License.GetExpiryDays > 0 Then
                        lblTitle.Text = "Your license will expire in " & og_License.GetExpiryDays & " day(s)"
                        ' The text includes og_License.LicenseType and Product_Name, and uses
                        ' doubled line breaks between bullets, unlike the GroupWare text.
                        lblText.Text = "-  Time Tracker " & og_License.LicenseType & " Version would expire in " & og_License.GetExpiryDays & " days" & vbCrLf & vbCrLf & _
                        "-  We request you to renew your license to continue using                   " & Product_Name & vbCrLf & vbCrLf & _
                       "-  Contact Brightfield Software to renew your license " & vbCrLf & vbCrLf & _
                       "-  If you have already renewed your license click on 'Update Now'" & vbCrLf & vbCrLf & _
                       "-  Click on 'I Agree' to continue"

                        btnIAgree.Enabled = True
                    ElseIf og_License.GetExpiryDays = 0 Then
                        lblTitle.Text = "Your license will expire TODAY"
                        lblText.Text = "-  Time Tracker " & og_License.LicenseType & " Version will expire today" & vbCrLf & vbCrLf & _
                        "-  We request you to renew your license to continue using                   " & Product_Name & vbCrLf & vbCrLf & _
                       "-  Contact Brightfield Software to renew your license " & vbCrLf & vbCrLf & _
                       "-  If you have already renewed your license click on 'Update Now'" & vbCrLf & vbCrLf & _
                       "-  Click on 'I Agree' to continue"
                        btnIAgree.Enabled = True
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    Private Sub tmAMC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmAMC.Tick
        Try
            wl_Wait -= 1
            ' With wl_Wait at 3, the ticks leave 2, then 1, then 0, and only the third tick stops
            ' the timer and unlocks the button.
            If wl_Wait = 0 Then
                tmAMC.Stop()
                ' The timer is disposed after stopping, so it cannot be started again for this
                ' form.
                tmAMC.Dispose()
                btnIAgree.Enabled = True
                ' Focus moves to the newly enabled button so the user can accept with the
                ' keyboard.
                btnIAgree.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Try
            ' Registration rights decide the outcome: users with rights get frmRegister, and
            ' everyone else gets an authorization message.
            If wf_GetRightsRegistration() = True Then
                ' Show opens frmRegister without blocking, so this form stays open behind it.
                frmRegister.Show()
                Exit Sub
            Else
                MsgBox("You are not authorized to update License Details." & vbNewLine & "Kindly contact System Administrator " & vbNewLine & _
                                                    "For more details contact Brightfield Software", MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
End Class
