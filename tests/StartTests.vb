''' <summary>The start: the main window's menus, the setup wizard, the login's settings menu and its rules.</summary>
Public Class StartTests
    ''' <summary>Menu items that open no screen of their own: web links and help (they show the shell's message here), data and attachment backup/restore (a message or a file dialog).</summary>
    Private Shared ReadOnly ws_NoScreen As String() = {"tsmiGalbetia", "tsmiwwwTT", "tsmiOTV", "tsmiGettingStarted",
                                                      "tsmiBackup", "tsmiRestore", "tsmiAttBackup", "tsmiAttRestore"}

    <Fact>
    Public Sub EveryMenuItemOfTheMainWindowOpensItsScreen()
        ' Cast to reach mnuEnterprise, whose items are walked below.
        Dim lo_Main As frmMainEnterprise = CType(OpenMain(), frmMainEnterprise)
        ' Screens left open by other tests are closed, so each click below opens a fresh screen
        ' instead of focusing an old one.
        wp_CloseScreens()
        Dim lo_Dialogs As New List(Of String)
        ' Each form handed to OnForm is recorded by type name and closed at once, so a dialog
        ' cannot hold up the loop.
        OnForm = Sub(f)
                     lo_Dialogs.Add(f.GetType().Name)
                     f.Close()
                 End Sub
        Dim lo_Faults As New List(Of String)
        For Each lo_Item As ToolStripMenuItem In wf_Leaves(lo_Main.mnuEnterprise.Items)
            ' Exit would close every window; ExitClosesEveryWindow covers it.
            If lo_Item.Name = "tsmiExit" Then Continue For
            Messages.Clear()
            lo_Dialogs.Clear()
            Dim lo_Form As Form = ClickMenu(lo_Item.Name)
            ' When the click returns no form, the names of the dialogs that opened stand for what
            ' it opened.
            Dim ls_Opened As String = If(lo_Form Is Nothing, String.Join(",", lo_Dialogs), lo_Form.GetType().Name)
            ' A no-screen item fails if it returns a form, or if it gives neither a message nor a
            ' dialog. Any other item fails if nothing opened or if a message appeared. Faults are
            ' gathered so one run reports every bad item.
            If ws_NoScreen.Contains(lo_Item.Name) Then
                If lo_Form IsNot Nothing OrElse (Messages.Count = 0 AndAlso lo_Dialogs.Count = 0) Then lo_Faults.Add(lo_Item.Name & ": " & ls_Opened & " " & AllMessages())
            ElseIf ls_Opened = "" OrElse Messages.Count > 0 Then
                lo_Faults.Add(lo_Item.Name & ": opened [" & ls_Opened & "] " & AllMessages())
            End If
            If lo_Form IsNot Nothing Then lo_Form.Close()
        Next
        Assert.True(lo_Faults.Count = 0, String.Join(vbCrLf, lo_Faults))
    End Sub

    <Fact>
    Public Sub TheWizardSavesItsProjectsAndLeadsToTheMainWindow()
        Login()
        OnForm = Sub(f)
                     Dim lo_Wizard As frmWizard = TryCast(f, frmWizard)
                     If lo_Wizard Is Nothing Then Exit Sub
                     lo_Wizard.btnNextNew.PerformClick()
                     lo_Wizard.rbProject.Checked = True
                     ' Two projects, one per line. The apostrophe checks that the name is saved
                     ' with its quote intact.
                     lo_Wizard.txtProject.Text = "Website" & vbCrLf & "O'Neil audit"
                     lo_Wizard.btnNextNew.PerformClick()
                     lo_Wizard.btnFinishNew.PerformClick()
                 End Sub
        Messages.Clear()
        ' Continuing past the splash leads on to the wizard that the handler above drives.
        Application.OpenForms.OfType(Of frmliteexpiredSplash).Single().btncontinue.PerformClick()
        Pump()
        Assert.Equal("", AllMessages())
        Assert.Equal(2L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Project WHERE empID = 1 AND PMIsActive = 1")))
        ' The quote is doubled inside the SQL literal to match the saved name.
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Project WHERE PMName = 'O''Neil audit'")))
        Assert.True(ow_Main.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of frmWizard))
    End Sub

    <Fact>
    Public Sub SkippingTheWizardSavesNothingAndOpensTheMainWindow()
        Login()
        OnForm = Sub(f)
                     If TypeOf f Is frmWizard Then CType(f, frmWizard).btnSkipNew.PerformClick()
                 End Sub
        Application.OpenForms.OfType(Of frmliteexpiredSplash).Single().btncontinue.PerformClick()
        Pump()
        Assert.Equal(0L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Project")))
        Assert.True(ow_Main.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of frmWizard))
    End Sub

    <Fact>
    Public Sub AnEmptyLoginIsRefusedAndTheFourthTryIsBlocked()
        ' Both fields are empty, so each gets its own error and the window stays.
        Dim lo_Login As frmLogin = Login("", "")
        Assert.Equal("Please enter Login Name", lo_Login.epLogin.GetError(lo_Login.txtLogin))
        Assert.Equal("Please enter Password", lo_Login.epLogin.GetError(lo_Login.txtPassword))
        Assert.True(lo_Login.Visible)
        lo_Login.txtLogin.Text = "galbetia"
        lo_Login.txtPassword.Text = "wrong"
        lo_Login.btnlogin.PerformClick()
        lo_Login.btnlogin.PerformClick()
        Pump()
        Assert.Equal("", lo_Login.epLogin.GetError(lo_Login.txtLogin))
        Assert.Contains("Invalid DataFile.", AllMessages())
        Messages.Clear()
        ' This is the fourth click, the empty one included. Even with a new password the login is
        ' refused, the button is disabled and no employee ID is set.
        lo_Login.txtPassword.Text = "demo"
        lo_Login.btnlogin.PerformClick()
        Pump()
        Assert.StartsWith("You have reached the maximum limit of tries.", AllMessages())
        Assert.False(lo_Login.btnlogin.Enabled)
        Assert.Equal(0, gl_EmpID)
    End Sub

    <Fact>
    Public Sub TheLoginSettingsMenuSavesTheAppPathInTheINI()
        wp_CloseScreens()
        Dim lo_Login As frmLogin = Login("", "")
        Dim ls_Dir As String = IO.Path.GetDirectoryName(sl_INIPath)
        Dim ls_Shown As String = Nothing
        OnForm = Sub(f)
                     Dim lo_Ini As frmINISettings = TryCast(f, frmINISettings)
                     If lo_Ini Is Nothing Then Exit Sub
                     ' BeginInvoke posts these steps to run on the form's thread after OnForm has
                     ' returned, once the settings window is running.
                     lo_Ini.BeginInvoke(Sub()
                                            ls_Shown = lo_Ini.txtDBPath.Text
                                            lo_Ini.btnverify.PerformClick()
                                            ' The "Other" folder fails verification, yet Save
                                            ' still writes it to the INI.
                                            lo_Ini.txtDBPath.Text = ls_Dir & "\Other"
                                            lo_Ini.btnverify.PerformClick()
                                            lo_Ini.tsbSave.PerformClick()
                                        End Sub)
                 End Sub
        lo_Login.tsmINISetting.PerformClick()
        Pump()
        Assert.Equal(ls_Dir, ls_Shown)
        Assert.Equal({" DB Path ...  OK " & vbCrLf, " DB Path ...   Not OK" & vbCrLf}, Messages.Take(2))
        Assert.StartsWith("Record Saved !", Messages(2))
        Assert.Equal(ls_Dir & "\Other", INIReadWrite.INIRead(sl_INIPath, "App", "Path"))
    End Sub

    <Fact>
    Public Sub TheLicenceRequestIsMailedThroughTheOutbox()
        Dim lo_Login As frmLogin = Login("", "")
        Dim ls_Outbox As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outbox")
        ' Existing .eml files are counted first, so the new mail is told apart from those left by
        ' earlier runs.
        Dim li_Before As Integer = If(IO.Directory.Exists(ls_Outbox), IO.Directory.GetFiles(ls_Outbox, "*.eml").Length, 0)
        lo_Login.tsmLicenceRequest.PerformClick()
        Pump()
        Dim lo_Licence As frmLicence = Application.OpenForms.OfType(Of frmLicence).Single()
        ' The product key: the Lite prefix, then "Exx" and this machine's volume serial (8 hex digits) in the key's coding.
        Dim ls_Key As String = lo_Licence.txtProductKey.Text
        Assert.Matches("^T-[0-9.]+/", ls_Key)
        Assert.Matches("^Exx[0-9A-F]{8}$", New clsPKey().GetHDDNo(ls_Key.Substring(ls_Key.IndexOf("/") + 1)))
        lo_Licence.tsmiMail.PerformClick()
        Pump()
        Assert.Equal("", AllMessages())
        ' The newest file by write time is taken as this click's mail.
        Dim ls_Mail As String = IO.Directory.GetFiles(ls_Outbox, "*.eml").OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
        Assert.Equal(li_Before + 1, IO.Directory.GetFiles(ls_Outbox, "*.eml").Length)
        Assert.Contains("Subject: License request for Time Tracker", IO.File.ReadAllText(ls_Mail))
        Assert.Contains("Product Key :" & vbCrLf & ls_Key & vbCrLf, IO.File.ReadAllText(ls_Mail))
        Assert.Contains("Version : " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer, IO.File.ReadAllText(ls_Mail))
        ' Mailing the request also disposes the licence window.
        Assert.True(lo_Licence.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitClosesEveryWindow()
        Dim lo_Main As Form = OpenMain()
        wp_CloseScreens()
        ClickMenu("tsmiExit")
        Assert.True(lo_Main.IsDisposed)
        ' No form may remain visible once Exit has run.
        Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible))
    End Sub

    ''' <summary>Closes the screens earlier tests left open in the main window, so each clears its own single-instance reference (Application.Exit under Mono disposes them without their FormClosed).</summary>
    Private Shared Sub wp_CloseScreens()
        ' Without a live main window there are no screens to close.
        If ow_Main Is Nothing OrElse ow_Main.IsDisposed Then Exit Sub
        For Each lo_Child As Form In ow_Main.MdiChildren
            lo_Child.Close()
        Next
        Pump()
    End Sub

    Private Shared Function wf_Leaves(ByVal items As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        Dim lo_List As New List(Of ToolStripMenuItem)
        For Each lo_Item As ToolStripMenuItem In items.OfType(Of ToolStripMenuItem)()
            ' Only ToolStripMenuItem entries are walked, so separators are skipped. An item with
            ' drop-downs is not returned itself; its leaves are, depth-first.
            If lo_Item.DropDownItems.Count = 0 Then lo_List.Add(lo_Item) Else lo_List.AddRange(wf_Leaves(lo_Item.DropDownItems))
        Next
        Return lo_List
    End Function
End Class
