''' <summary>
''' Shows how many rows the Project and Timesheet tables hold, then on request empties the timesheet
''' tables and records a data version row. Load fills the first pair of count labels and hides the
''' login button. The upgrade button runs the deletes and the insert, then refills the second pair
''' of labels and shows login. Login opens the main form and closes this one, while cancel quits the
''' application.
''' </summary>
Public Class frmUpgrade

    ''' <summary>
    ''' The second pair of labels stays blank until an upgrade has run.
    ''' </summary>
    Private Sub frmUpgrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        wp_Count2014()
        lblProject2015.Text = ""
        lblTimesheet2015.Text = ""
        btnLogin.Visible = False
    End Sub
    Private Sub wp_Count2014()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim strSQL As String
            Dim iCount As Long

            'Count Statement for Project
            strSQL = "SELECT count(*) FROM Project"
            ' The scalar count becomes a Long and then label text. A failing query or conversion
            ' drops to the Catch and leaves the later labels unchanged.
            iCount = clsDataStore.Access.GetSingleValue(strSQL)
            lblProject2014.Text = iCount
            'Count Statement for Timesheet
            strSQL = "SELECT count(*) FROM Timesheet"
            iCount = clsDataStore.Access.GetSingleValue(strSQL)
            lblTimesheet2014.Text = iCount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' The cursor reset sits after the Try so it runs whether or not a count fails.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Runs only after the upgrade's deletes, so Timesheet should read 0 while Project keeps its
    ''' earlier count.
    ''' </summary>
    Private Sub wp_Count2015()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim strSQL As String
            Dim iCount As Long

            'Count Statement for Project
            strSQL = "SELECT count(*) FROM Project"
            iCount = clsDataStore.Access.GetSingleValue(strSQL)
            lblProject2015.Text = iCount
            'Count Statement for Timesheet
            strSQL = "SELECT count(*) FROM Timesheet"
            iCount = clsDataStore.Access.GetSingleValue(strSQL)
            lblTimesheet2015.Text = iCount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        wp_Upgrade()
    End Sub
    Private Sub wp_Upgrade()
        Try

            Dim strSQL As String
            'Delete Statement for Timesheet
            strSQL = "DELETE FROM Timesheet "
            ' If any statement throws, the later steps are skipped, so no version row is written
            ' and login stays hidden.
            clsDataStore.Access.DeleteStatement(strSQL)
            'Delete Statement for TimesheetDetail
            strSQL = "DELETE FROM TimesheetDetail "
            clsDataStore.Access.DeleteStatement(strSQL)
            ' Records data version 102 with a fixed date and description.
            strSQL = "INSERT INTO DataVersion(davID,davDate,davDescription)VALUES(102,'2014/11/01','Data Upgrade option')"
            clsDataStore.Access.InsertStatement(strSQL)

            wp_Count2015()
            ' Hiding the button keeps the upgrade from running twice while this form is open.
            btnUpgrade.Visible = False
            MsgBox("Data Upgraded succefully" & vbCrLf & "Please Click On Login ", MsgBoxStyle.OkOnly, "TimeTracker")
            btnLogin.Visible = True
            Dim html As String = ""
            Me.Cursor = Cursors.WaitCursor

            html = "http://www.galbetia.com/index.htm"


            html = html & "?Source=TimeTracker_Lite_Upgrade"
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimesheet2015.Click

    End Sub

    ''' <summary>
    ''' Cancel ends the whole application, not just this form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        frmMainEnterprise.Show()
        Me.Close()
    End Sub
End Class
