Imports System.IO
Imports System.Reflection

''' <summary>
''' Test helpers: a fresh database and INI file for each test, the login the program starts with,
''' and a catcher that closes the message boxes and dialogs the program opens and keeps their text.
''' </summary>
Public Module TestSupport
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>What a Yes/No message box is answered.</summary>
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>Called once for each other modal dialog that opens while the catcher runs (a dialog the test fills in); without it the dialog is closed.</summary>
    Public OnForm As Action(Of Form)
    Private WithEvents wt_Catcher As Timer
    Private ReadOnly wo_Seen As New Dictionary(Of Form, Date)
    Private ReadOnly wo_Answered As New HashSet(Of Form)
    ''' <summary>
    ''' Mono fires no timer tick while a tick is running, so a message box shown from inside one (a dialog
    ''' answered in OnForm) is answered from this watchdog's thread instead, within a second.
    ''' </summary>
    Private wo_Watchdog As Threading.Timer

    ''' <summary>Makes a fresh database from src/DB/TimeTracker.sql and points the program's INI at it.</summary>
    Public Function NewDatabase() As String
        Dim ls_Dir As String = Path.Combine(Path.GetTempPath(), "tt_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(ls_Dir, "DB"))
        Using lo_Cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(ls_Dir, "DB", "TimeTracker.mdb"))
            lo_Cn.Open()
            Using lo_Cmd As Mono.Data.Sqlite.SqliteCommand = lo_Cn.CreateCommand()
                lo_Cmd.CommandText = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(TestSupport).Assembly.Location), "TimeTracker.sql"))
                lo_Cmd.ExecuteNonQuery()
            End Using
        End Using
        sl_ApplicationPath = ls_Dir
        sl_INIPath = Path.Combine(ls_Dir, "TimeTracker.ini")
        INIReadWrite.INIWrite(sl_INIPath, "App", "Path", ls_Dir)
        Return ls_Dir
    End Function

    ''' <summary>Logs in through frmLogin as its users do, on a fresh database; returns the login form.</summary>
    Public Function Login(Optional ByVal user As String = "galbetia", Optional ByVal password As String = "demo") As frmLogin
        ' The windows an earlier test left open go, so the menus open fresh screens; the main window
        ' is disposed without closing, as closing it offers a backup and exits the application.
        StartCatcher()
        Answer = DialogResult.No
        For Each lo_Form As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not TypeOf lo_Form Is frmMainEnterprise Then lo_Form.Close()
            lo_Form.Dispose()
        Next
        Answer = DialogResult.Yes
        Messages.Clear()
        NewDatabase()
        Dim lo_Login As New frmLogin
        lo_Login.Show()
        ' Nothing keeps what the screen fills in itself.
        If user IsNot Nothing Then lo_Login.txtLogin.Text = user
        If password IsNot Nothing Then lo_Login.txtPassword.Text = password
        lo_Login.btnlogin.PerformClick()
        Pump()
        Return lo_Login
    End Function

    ''' <summary>
    ''' Logs in on a fresh database holding one project of the seed employee (so the setup wizard is not
    ''' shown), clicks Continue on the expired splash and returns the main window.
    ''' </summary>
    Public Function OpenMain() As Form
        Login()
        clsDataStore.Access.InsertStatement("INSERT INTO Project (PMName, empID, PMStartDate, PMIsActive) VALUES (?, ?, ?, ?)",
                                            New Object() {"Test project", gl_EmpID, Date.Today, True})
        Application.OpenForms.OfType(Of frmliteexpiredSplash).Single().btncontinue.PerformClick()
        Pump()
        Return ow_Main
    End Function

    ''' <summary>Clicks the menu item of that name in the main window's menus, as a user does; returns the form it opened.</summary>
    Public Function ClickMenu(ByVal name As String) As Form
        Dim lo_Before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim lo_Item As ToolStripItem = FindItem(ow_Main.Controls, name)
        Assert.True(lo_Item IsNot Nothing, "no menu item " & name)
        lo_Item.PerformClick()
        Pump()
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not lo_Before.Contains(f))
    End Function

    Private Function FindItem(ByVal controls As Control.ControlCollection, ByVal name As String) As ToolStripItem
        For Each lo_Control As Control In controls
            Dim lo_Found As ToolStripItem = Nothing
            If TypeOf lo_Control Is ToolStrip Then lo_Found = FindItem(CType(lo_Control, ToolStrip).Items, name)
            If lo_Found Is Nothing Then lo_Found = FindItem(lo_Control.Controls, name)
            If lo_Found IsNot Nothing Then Return lo_Found
        Next
        Return Nothing
    End Function

    Private Function FindItem(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripItem
        For Each lo_Item As ToolStripItem In items
            If lo_Item.Name = name Then Return lo_Item
            If TypeOf lo_Item Is ToolStripDropDownItem Then
                Dim lo_Found As ToolStripItem = FindItem(CType(lo_Item, ToolStripDropDownItem).DropDownItems, name)
                If lo_Found IsNot Nothing Then Return lo_Found
            End If
        Next
        Return Nothing
    End Function

    Public Sub StartCatcher()
        Messages.Clear()
        wo_Seen.Clear()
        Answer = DialogResult.Yes
        OnForm = Nothing
        If wt_Catcher Is Nothing Then wt_Catcher = New Timer With {.Interval = 30}
        wt_Catcher.Start()
        If wo_Watchdog Is Nothing Then wo_Watchdog = New Threading.Timer(AddressOf wp_Watch, Nothing, 1000, 1000)
    End Sub

    Private Sub wp_Watch(ByVal state As Object)
        Try
            For Each lo_Form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If lo_Form.GetType().Name = "MessageBoxForm" AndAlso lo_Form.IsHandleCreated Then
                    lo_Form.BeginInvoke(New Action(Sub() wp_AnswerMessage(lo_Form)))
                End If
            Next
        Catch ex As InvalidOperationException
            ' The open forms changed while they were read: the next round looks again.
        End Try
    End Sub

    Private Sub wp_AnswerMessage(ByVal lo_Form As Form)
        SyncLock wo_Answered
            If Not wo_Answered.Add(lo_Form) Then Return
        End SyncLock
        Dim lo_Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Messages.Add(CStr(lo_Form.GetType().GetField("msgbox_text", lo_Flags).GetValue(lo_Form)))
        Select Case CType(lo_Form.GetType().GetField("msgbox_buttons", lo_Flags).GetValue(lo_Form), MessageBoxButtons)
            Case MessageBoxButtons.YesNo, MessageBoxButtons.YesNoCancel : lo_Form.DialogResult = Answer
            Case MessageBoxButtons.RetryCancel : lo_Form.DialogResult = DialogResult.Cancel
            Case Else : lo_Form.DialogResult = DialogResult.OK
        End Select
    End Sub

    ''' <summary>Lets the forms process their pending messages (loads, paints, the catcher's ticks).</summary>
    Public Sub Pump()
        For li_I As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(40)
        Next
        Application.DoEvents()
    End Sub

    Private Sub wt_Catcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles wt_Catcher.Tick
        For Each lo_Form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If lo_Form.GetType().Name = "MessageBoxForm" Then
                wp_AnswerMessage(lo_Form)
            ElseIf lo_Form.Modal AndAlso wo_Seen.ContainsKey(lo_Form) Then
                ' A dialog still open 10 s after its answer would block the run: it is closed and noted.
                If Date.Now > wo_Seen(lo_Form).AddSeconds(10) Then
                    Messages.Add("Dialog left open: " & lo_Form.Name)
                    lo_Form.Close()
                End If
            ElseIf lo_Form.Modal Then
                wo_Seen.Add(lo_Form, Date.Now)
                If OnForm IsNot Nothing Then
                    OnForm(lo_Form)
                Else
                    ' A dialog no test answers would block the run: it is closed and noted.
                    Messages.Add("Dialog: " & lo_Form.Name)
                    lo_Form.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>Starts Debian's vsftpd on a free port of this machine, anonymous and writable in root's TimeTracker_DMS folder; returns its URL.</summary>
    Public Function StartFtp(ByVal root As String, ByRef server As Process) As String
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "TimeTracker_DMS"))
        IO.Directory.CreateDirectory(root & ".empty")
        Process.Start("chown", "-R ftp " & IO.Path.Combine(root, "TimeTracker_DMS")).WaitForExit()
        Dim lo_Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        lo_Free.Start()
        Dim li_Port As Integer = CType(lo_Free.LocalEndpoint, Net.IPEndPoint).Port
        lo_Free.Stop()
        IO.File.WriteAllText(root & ".conf", String.Join(vbLf, "listen=YES", "listen_address=127.0.0.1", "listen_port=" & li_Port, "background=NO",
            "anonymous_enable=YES", "local_enable=NO", "write_enable=YES", "anon_upload_enable=YES", "anon_mkdir_write_enable=YES",
            "anon_other_write_enable=YES", "no_anon_password=YES", "anon_root=" & root, "secure_chroot_dir=" & root & ".empty",
            "seccomp_sandbox=NO", "xferlog_enable=NO") & vbLf)
        server = Process.Start("/usr/sbin/vsftpd", root & ".conf")
        For li_Try As Integer = 1 To 50
            Try
                Using lo_Client As New Net.Sockets.TcpClient("127.0.0.1", li_Port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return "ftp://127.0.0.1:" & li_Port
    End Function

    ''' <summary>Text of every message shown so far, one per line.</summary>
    Public Function AllMessages() As String
        Return String.Join(vbCrLf, Messages)
    End Function

    ''' <summary>Runs the steps where the decimal mark is a comma (de-DE), then puts the culture back.</summary>
    Public Sub WithCommaDecimals(ByVal steps As Action)
        Dim lo_Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            steps()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = lo_Culture
        End Try
    End Sub
End Module
