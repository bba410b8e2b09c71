''' <summary>
''' Splash form that sends the user onward once they agree, and opens web pages when its pictures,
''' label or buttons are clicked. Both agree buttons count the rows in the Project table: on zero
''' the splash hides and the setup wizard runs modally, otherwise the main form opens and the splash
''' hides. Every page-opening click goes through wp_ProcessInfo, which hands the address to the
''' shell. Closing this form ends the whole application, while hiding it keeps the application
''' running.
''' </summary>
Public Class frmlitesplash

    ''' <summary>
    ''' The PMID count picks the route. A count of 0 leads to the wizard, and a count of 5 leads to
    ''' the main form. If the query fails, a message box appears and the splash stays visible.
    ''' </summary>
    Private Sub Btniagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btniagree.Click
        Try
            Dim Sql9 As String
            Sql9 = "SELECT COUNT(PMID) FROM Project"
            Dim icount As Long = 0
            icount = clsDataStore.Access.GetSingleValue(Sql9)
            If icount = 0 Then
                ' Hiding comes first because ShowDialog blocks until the wizard closes, and the
                ' splash should not sit behind it.
                Me.Hide()
                ObjectForm.objfrmWizard = New frmWizard
                ObjectForm.objfrmWizard.ShowDialog()
            Else
                frmMainEnterprise.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Hide does not raise FormClosing, so only a real close of the splash ends the application
    ''' here.
    ''' </summary>
    Private Sub frmlitesplash_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub picIagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIagree.Click

    End Sub

    ''' <summary>
    ''' Application.Exit returns to its caller, so the page below still opens. The cursor is reset
    ''' to the arrow after the Try block, even if an error was shown.
    ''' </summary>
    Private Sub picExitsplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExitsplash.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Application.Exit()
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.vendor.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' UseShellExecute set to True lets the shell open a web address in the default browser,
    ''' maximized. Process.Start can return Nothing when no new process is started, hence the check.
    ''' Errors are shown here and not rethrown, so callers never catch them.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim DiskUsage As New Process
            Dim psiDisk As New ProcessStartInfo
            psiDisk.FileName = ProcessName
            psiDisk.UseShellExecute = True
            psiDisk.WindowStyle = ProcessWindowStyle.Maximized
            DiskUsage.StartInfo = psiDisk
            Dim startedProcess As Process = Process.Start(psiDisk)
            If startedProcess IsNot Nothing Then startedProcess.Dispose()
            DiskUsage.Dispose()
            psiDisk = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub picspinsosplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinsosplash.Click
        wp_ProcessInfo("http://www.vendor.example/index.htm?Source=TimeTracker_Lite")
    End Sub

    Private Sub picTimeTrackersplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTimeTrackersplash.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnvideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnvideo.Click
        Try
            wp_ProcessInfo("http://lite.vendor.example/time_tracker_Lite/Index.htm#video")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same steps as Btniagree_Click, so any change to the routing has to be made in both
    ''' handlers.
    ''' </summary>
    Private Sub btnAgreeNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgreeNew.Click
        Try
            Dim Sql9 As String
            Sql9 = "SELECT COUNT(PMID) FROM Project"
            Dim icount As Long = 0
            icount = clsDataStore.Access.GetSingleValue(Sql9)
            If icount = 0 Then
                Me.Hide()
                ObjectForm.objfrmWizard = New frmWizard
                ObjectForm.objfrmWizard.ShowDialog()
            Else
                frmMainEnterprise.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same page as the title picture and the exit buttons.
    ''' </summary>
    Private Sub lblYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYear.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Application.Exit()
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.vendor.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
