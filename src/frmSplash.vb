''' <summary>
''' A splash form whose picture clicks lead elsewhere: one ends the program, one opens a main window
''' chosen by lg_Edition, and one opens registration only when wf_GetRightsRegistration allows it.
''' The link handler hands a web address to the shell through wp_ProcessInfo.
''' </summary>
Public Class frmSplash

    Private Sub btnIagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIagree.Click

    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmSplash_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub
    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            End
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub picIagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIagree.Click

        Try
            Dim lstrQuery As String
            Dim lintcount As Long
            ' Values not listed here fall through with nothing shown, and the splash stays open;
            ' for 1, 2, 6 and 7 it also stays open behind the new form.
            Select Case lg_Edition
                Case 1, 2, 7
                    frmMain.Show()
                Case 6
                    frmmainMyEdition.Show()
                Case 3, 4
                    lstrQuery = "SELECT COUNT(tsID) FROM Task"
                    lintcount = CLng(clsDataStore.Access.GetSingleValue(lstrQuery))
                    ' With zero tasks the splash closes and the wizard opens modally, so this
                    ' handler waits until it is dismissed; with, say, 5 tasks the enterprise main
                    ' form opens first and then the splash closes.
                    If lintcount = 0 Then
                        Me.Close()
                        objfrmWizard = New frmWizard
                        objfrmWizard.ShowDialog()
                    Else
                        frmMainEnterprise.Show()
                        Me.Close()
                    End If
            End Select

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub lblGalbetia_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim strUrl As String = "http://www.vendor.example/TimeTracker?Source=TimeTracker_Exe"
        ' wp_ProcessInfo catches its own errors, so the arrow cursor comes back after a failed
        ' launch too.
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo(strUrl)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim objInstProcess As New Diagnostics.Process
            Dim objInstInfo As New Diagnostics.ProcessStartInfo

            objInstInfo.FileName = ProcessName
            ' Shell execution lets a web address or document open in its associated program
            ' instead of being run as an executable.
            objInstInfo.UseShellExecute = True
            objInstInfo.WindowStyle = ProcessWindowStyle.Maximized

            objInstProcess.StartInfo = objInstInfo

            Diagnostics.Process.Start(objInstInfo)

            objInstProcess.Dispose()
            objInstInfo = Nothing
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub picREgister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picREgister.Click
        ' Registration opens only on a True rights check; otherwise the user is told to contact
        ' the administrator.
        If (wf_GetRightsRegistration() = True) Then
            frmRegister.Show()
        Else
            MsgBox("You have no authorization of Registration" & vbCrLf & "Please contact System Administrator " & vbCrLf & "For more details contact Example Software Ltd", MsgBoxStyle.Critical, "TimeTracker")
        End If
    End Sub

    Private Sub lblwarning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblwarning.Click

    End Sub

End Class
