''' <summary>
''' Splash form whose continue handlers send the user to the setup wizard or the main window, and
''' whose other handlers open a product web page in the default browser. Both count-based continue
''' handlers run a project count query: zero hides the splash and shows the wizard modally, any
''' other count shows the main form. Every link handler goes through wp_ProcessInfo, which reports
''' start failures in a message box instead of throwing.
''' </summary>
Public Class frmliteexpiredSplash

    ''' <summary>
    ''' Hiding before ShowDialog keeps the splash off screen while the modal wizard blocks this
    ''' handler. In the other branch the main form is shown before the splash is hidden.
    ''' </summary>
    Private Sub btncontinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncontinue.Click
        Try
            Dim nCount As Long

            Dim sSql As String
            sSql = "SELECT COUNT(PMID) FROM Project"

            ' If the query fails or its result cannot convert to Long, the catch shows the message
            ' and the splash stays visible.
            nCount = clsDataStore.Access.GetSingleValue(sSql)

            If nCount = 0 Then
                Me.Hide()
                ObjectForm.objfrmWizard = New frmWizard()
                ObjectForm.objfrmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the web page in the default browser rather than closing anything; the form stays open.
    ''' </summary>
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.galbetia.com/Time_Tracker/Index.htm?Source=TimeTracker_Lite")
        ' Because wp_ProcessInfo catches its own errors, this line runs even when the launch
        ' fails.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' With UseShellExecute set, the shell opens a URL in the default browser. Exceptions are
    ''' caught here, so callers cannot tell whether the launch worked.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim myProcess As New Process
            Dim ProcessStartInfo As ProcessStartInfo = New ProcessStartInfo
            ProcessStartInfo.FileName = ProcessName
            ProcessStartInfo.UseShellExecute = True
            ProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            myProcess.StartInfo = ProcessStartInfo
            System.Diagnostics.Process.Start(ProcessStartInfo)
            myProcess.Dispose()
            ProcessStartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmliteexpiredSplash_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub picMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMore.Click
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.galbetia.com/Time_Tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Duplicates the btncontinue_Click logic, so a change to one should be mirrored in the other.
    ''' </summary>
    Private Sub PicContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicContinue.Click
        Try
            Dim nCount As Long

            Dim sSql As String
            sSql = "SELECT COUNT(PMID) FROM Project"

            nCount = clsDataStore.Access.GetSingleValue(sSql)

            If nCount = 0 Then
                Me.Hide()
                ObjectForm.objfrmWizard = New frmWizard()
                ObjectForm.objfrmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub picTimeTracker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTimeTracker.Click
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.galbetia.com/Time_tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The only link handler without the wait cursor; it opens the site home page instead of the
    ''' product page.
    ''' </summary>
    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        Call wp_ProcessInfo("http://www.galbetia.com/index.htm?Source=TimeTracker_Lite")
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Application.Exit returns instead of ending the process at once, so the browser
            ' launch below still runs while the windows close.
            Application.Exit()
            Me.Cursor = Cursors.WaitCursor
            Call wp_ProcessInfo("http://www.galbetia.com/Time_tracker/Index.htm?Source=TimeTracker_Lite")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' Restores the cursor on the exception path as well.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYear.Click
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.galbetia.com/Time_tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmliteexpiredSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    End Sub

    Private Sub btnSpinsocom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpinsocom.Click
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.galbetia.com/Time_Tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the main form without the project count check, so this button never offers the wizard.
    ''' </summary>
    Private Sub btnContinuee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnContinuee.Click
        Try
            ow_Main.Show()
            Me.Hide()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub


End Class
