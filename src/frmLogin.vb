Imports System.IO

''' <summary>
''' Login form: on load it works out the edition and license labels, checks that the database can be
''' reached and reads system settings into values declared outside this class. The login buttons
''' then validate the typed name and password, look up the employee and send the user on to a
''' splash, wizard, license, employee or main form. Of the ITransaction members it implements, only
''' wf_Isvalid, wp_Clear and wp_Retrieve have bodies.
''' </summary>
Public Class frmLogin

    Implements ITransaction
    '   Local variables to keep track of the number of tries and transaction mode
    Private wl_TryCount As Long = 0
    ''' <summary>
    ''' Set by OnMouseDown and cleared by OnMouseUp, so OnMouseMove only drags the form while the
    ''' button is held.
    ''' </summary>
    Private wp_MouseDown As Boolean
    ''' <summary>
    ''' Last mouse position in screen coordinates. OnMouseMove replaces it after each step, so every
    ''' move applies only the distance since the previous event.
    ''' </summary>
    Private wo_StartXY As Point

#Region "Events"
    '============================================================================
    ' EVENT           : Form Load
    '============================================================================
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor is reset at the end of the handler after End Try. Because the Catch
        ' swallows errors and Exit Try jumps past End Try, the arrow cursor comes back on every
        ' path.
        Me.Cursor = Cursors.WaitCursor

        Dim ov_Version As System.Version
        Try
            '=============Set LG_Edition=============
            lg_Edition = 8
            ' Runs right after lg_Edition is assigned, so it sees the value 8 and not an earlier
            ' one.
            gp_SetMdiEdition()
            ov_Version = New System.Version(Application.ProductVersion)
            gs_MajorVer = ov_Version.Major
            gs_MinorVer = ov_Version.Minor
            gs_BuildVer = ov_Version.Build

            ' Product_Name, Product_Version and Product_Edition built here are compared one by one
            ' with the license in wp_LicenseValidate, so any change to their text changes whether
            ' a registered license matches.
            Product_Name = "TimeTracker"
            ' With the example above this yields "3 R 1.45", the exact string that
            ' og_License.ProductVersion must equal later.
            Product_Version = gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer

            ' Only three edition values get a display name. For any other value Product_Edition
            ' keeps whatever it held before this form loaded.
            Select Case lg_Edition
                Case eEdition.Standard
                    Product_Edition = "Professional"

                Case eEdition.Enterprise
                    Product_Edition = "Enterprise"

                Case eEdition.Basic
                    Product_Edition = "Lite"

                Case Else
                    '   do nothing  
            End Select
            ' When lg_Edition is 8 the license type label is left alone here. Otherwise only a
            ' Trial license sets it at this point; the fuller mapping comes later after the
            ' license object is set up.
            Select Case lg_Edition
                Case 8
                    '   do nothing
                Case Else
                    Select Case lg_LicenseType
                        Case eLicenseType.Trial
                            Product_LicenseType = "Trial"
                    End Select
            End Select

            Me.Text = Product_Name & " " & Product_Edition & " " & gs_MajorVer
            lblVersion.Text = "TimeTracker Lite " & Product_Version
            lblEdition.Text = Product_Edition & " Edition "

            ' The database check depends on the edition. File-based editions need the Access file
            ' under the folder read from the INI. The Enterprise and Evaluation editions instead
            ' open a test SQL Server connection. Either failure shows a message and uses Exit Try,
            ' which skips everything else in the load, including wp_GetValueFromDB.
            Select Case lg_Edition
                Case eEdition.Standard, eEdition.ChannelPartner, eEdition.Basic
                    ' The INI is read only when the database file sits under the application
                    ' folder. The next test then uses whatever folder wf_ReadIni_DBPath returns.
                    If File.Exists(sl_ApplicationPath & "\DB\TimeTracker.mdb") Then
                        wf_ReadINI()
                    End If
                    If Not File.Exists(wf_ReadIni_DBPath() & "\DB\TimeTracker.mdb") Then
                        MsgBox("Database connection failed", vbCritical, "TimeTracker")
                        Exit Try
                    End If
                Case eEdition.Enterprise, eEdition.Evaluation
                    Dim sl_ConnStatus As String = ""
                    ' Only the Boolean result decides the branch. The status text filled through
                    ' the ByRef argument is not shown here.
                    If Not wf_CheckConnectivity(sl_ConnStatus) Then
                        MsgBox("Database connection failed", vbCritical, "TimeTracker")
                        Exit Try
                    End If
            End Select
            ' The Basic edition pre-fills fixed credentials and locks both boxes, so the user can
            ' only press a login button. Every other edition loads the license object and derives
            ' its labels from it.
            If lg_Edition = eEdition.Basic Then
                txtLogin.Text = "Galbetia"
                txtPassword.Text = "demo"
                txtLogin.Enabled = False
                txtPassword.Enabled = False
            Else
                ' This has to run before og_License is read in the Select below and again in
                ' wp_LicenseValidate.
                gp_SetLicenseObject()
                Select Case lg_LicenseType
                    Case eLicenseType.Trial
                        Product_LicenseType = "Trial"
                    Case eLicenseType.RegisteredTrial
                        Product_LicenseType = "Registered Trial"
                        ' An empty ExpiryDate means no label is shown. A non-empty value that
                        ' CDate cannot parse throws, which ends the load in the Catch before the
                        ' settings are read.
                        If Not (og_License.ExpiryDate = "") Then
                            lblSupport.Visible = True
                            ' The pattern gives a two-digit day, an abbreviated month name and a
                            ' four-digit year.
                            lblSupport.Text = "Trial expires on " & Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
                        End If
                    Case eLicenseType.Buy
                        Product_LicenseType = "Buy"
                        If Not (og_License.ExpiryDate = "") Then
                            lblSupport.Visible = True
                            lblSupport.Text = "AMC expires on " & Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
                        End If
                    Case eLicenseType.DealerCopy
                        Product_LicenseType = "Dealer Copy"
                        If Not (og_License.ExpiryDate = "") Then
                            lblSupport.Visible = True
                            lblSupport.Text = "Subscription expires on " & Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
                        End If
                    Case eLicenseType.OnLine
                        Product_LicenseType = "Online"
                        If Not (og_License.ExpiryDate = "") Then
                            lblSupport.Visible = True
                            lblSupport.Text = "Subscription expires on " & Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
                        End If
                    Case eLicenseType.Subscription
                        Product_LicenseType = "Subscription"
                        If Not (og_License.ExpiryDate = "") Then
                            lblSupport.Visible = True
                            lblSupport.Text = "Subscription expires on " & Format(CDate(og_License.ExpiryDate), "dd MMM yyyy")
                        End If
                End Select

                ' This overwrites the label set earlier by adding the license type in brackets,
                ' for example "Enterprise Edition (Buy)".
                lblEdition.Text = Product_Edition & " Edition (" & Product_LicenseType & ")"
                ' Chooses which context menu items appear per edition. Editions not listed keep
                ' the menu items as they were designed.
                Select Case lg_Edition
                    Case eEdition.Enterprise
                        tsmINISetting.Visible = True
                        tsmLicenceRequest.Visible = False
                    Case eEdition.Standard
                        txtLogin.Text = "Galbetia"
                        txtPassword.Text = "demo"
                        tsmLicenceRequest.Visible = False
                    Case eEdition.Lite
                        ' The Lite screen hides the login boxes and logs in as the seed employee.
                        txtLogin.Text = "Galbetia"
                        txtPassword.Text = "demo"
                End Select
            End If

            ' The thin-client picture needs both a terminal services session and one of the listed
            ' editions.
            If ClsTerminalServices.IsTerminalServices Then
                Select Case lg_Edition
                    Case eEdition.Standard, eEdition.Enterprise, eEdition.Premium, eEdition.Higher, eEdition.ChannelPartner, eEdition.Education
                        picthinclient.Visible = True
                End Select
            End If
            If lg_Edition = eEdition.Basic Then
                'do nothing
            Else
                ' A Trial license hides lblDemo here. wp_ValidLkey is the other place that toggles
                ' it.
                If lg_LicenseType = eLicenseType.Trial Then
                    lblDemo.Visible = False
                End If

                'clearing data from previous version
                If System.IO.Directory.Exists(gs_TempDMSFolder) Then
                    ' Passing True deletes the folder with all its files and subfolders. If the
                    ' delete throws, the Catch ends the load before wp_GetValueFromDB runs.
                    System.IO.Directory.Delete(gs_TempDMSFolder, True)
                End If
            End If

            ' Runs last, so the settings are loaded only when every earlier step finished without
            ' Exit Try or an exception.
            Call wp_GetValueFromDB()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This handler has no body. picLogin is still one of the two controls that wp_Login disables
    ''' after the try limit.
    ''' </summary>
    Private Sub picLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogin.Click
    End Sub

    '============================================================================
    ' EVENT           : Picture box setting click
    '============================================================================
    Private Sub picSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSetting.Click
        ' ContextMenuStrip.Show takes a point relative to the control, so (2,2) opens the menu
        ' just inside the top-left corner of picSetting.
        Dim lo_Point As Point = New Point
        lo_Point.X = 2
        lo_Point.Y = 2
        Try
            ' The settings menu is blocked for the Basic edition before the menu is shown.
            If lg_Edition = eEdition.Basic Then
                MsgBox("Setting Option not available in lite edition", MsgBoxStyle.Information, "TimeTracker")
                Exit Sub
            End If
            ConMenuAdmin.Show(picSetting, lo_Point)
            lo_Point = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    '============================================================================
    ' EVENT           : Picture box exit click
    '============================================================================
    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        ' Application.Exit asks the message loops to close and then returns to this handler. The
        ' page launch below therefore still runs before the application ends.
        Me.Cursor = Cursors.WaitCursor
        Try
            Application.Exit()
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.galbetia.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '============================================================================
    ' EVENT           : Context Menu option click
    '============================================================================
    Private Sub tsmINISetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmINISetting.Click
        Try
            ' When objfrmMain is Nothing, the edition INI settings are applied and the admin form
            ' opens modally, except in Basic. Otherwise the admin form that already exists gets
            ' the focus.
            If IsNothing(objfrmMain) Then
                gp_EditionINISettings()
                If lg_Edition = eEdition.Basic Then
                    MsgBox("Setting Option not available in lite edition", MsgBoxStyle.Exclamation, "TimeTracker")
                Else
                    go_ObjFrmAdmin.ShowDialog()
                End If
            Else
                go_ObjFrmAdmin.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmLicenceRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLicenceRequest.Click
        Try
            ' Uses the default instance of frmLicence, so a second click shows the same form
            ' again.
            frmLicence.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    '============================================================================
    ' EVENT           : Login button click
    ' DESCRIPTION     : Console the user 
    '============================================================================
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlogin.Click
        Try
            ' btnLogin and btnLoginNew both call wp_Login and so share the same try counter.
            wp_Login()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    '============================================================================
    ' EVENT           : Exit button click
    '============================================================================
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    '============================================================================
    ' EVENT           : Lkey button click
    '============================================================================
    Private Sub btnLKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLKey.Click
        ' Keeps a single Lkey window. Once ObjFrmLkey is set, later clicks only bring that window
        ' to the front.
        If IsNothing(ObjFrmLkey) Then
            ObjFrmLkey = New Lkey()
            ObjFrmLkey.Show()
        Else
            ObjFrmLkey.Focus()
        End If
    End Sub

    '============================================================================
    ' EVENT           : Link label click
    ' DESCRIPTION     : Opens the product web page
    '============================================================================
    Private Sub lblGalbetia_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblGalbetia.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ProcessInfo("http://www.galbetia.example/TimeTracker?Source=TimeTracker_Lite_Exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '   This code will make the form move
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The base call comes first so that MouseDown handlers attached elsewhere still run.
        MyBase.OnMouseDown(e)
        ' Control.MousePosition is in screen coordinates, so the offset stays correct while the
        ' form itself moves under the cursor.
        wo_StartXY = Control.MousePosition
        wp_MouseDown = True
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(e)
        If wp_MouseDown = True Then
            ' Example: with the start at (100,200) and the mouse now at (110,195), the form moves
            ' 10 pixels right and 5 up, and (110,195) becomes the new start.
            Dim ll_OffsetX As Integer = Control.MousePosition.X - wo_StartXY.X
            Dim ll_OffsetY As Integer = Control.MousePosition.Y - wo_StartXY.Y
            Me.Left = Me.Left + ll_OffsetX
            Me.Top = Me.Top + ll_OffsetY
            wo_StartXY = Control.MousePosition
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Ends the drag. Further moves with no button held do nothing.
        wp_MouseDown = False
    End Sub

    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        wp_ProcessInfo("http://www.galbetiaLite.example/index.htm?Source=TimeTracker_Lite")
    End Sub

    Private Sub picTimeTracker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTimeTracker.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Behaves the same as btnLogin. This button is not disabled after the try limit, but wp_Login
    ''' still refuses it.
    ''' </summary>
    Private Sub btnLoginNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoginNew.Click
        Try
            wp_Login()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub lblYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYear.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.example/Time_tracker/Index.htm?Source=TimeTracker_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Opens the product page and then exits the application.
        Call wp_Button_exit()
    End Sub
#End Region

#Region "Functions and Subroutines"
    '============================================================================
    ' FUNCTION to validate values before updating data
    ' NAME            : wf_isValid
    ' DESCRIPTION     : Makes sure that the values entered by the user are valid
    '============================================================================
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Both boxes are checked so that both error icons show at once. If both are blank, focus
        ' ends on the password box because its Focus call comes last.
        Try
            '   Presume that the entry is valid.....
            wf_Isvalid = True

            '   To see that login name is entered
            If Trim(txtLogin.Text) = "" Then
                wf_Isvalid = False
                epLogin.SetError(txtLogin, "Please enter Login Name")
                txtLogin.Focus()
            Else
                epLogin.SetError(txtLogin, "")
            End If
            If Trim(txtPassword.Text) = "" Then
                wf_Isvalid = False
                epLogin.SetError(txtPassword, "Please enter Password")
                txtPassword.Focus()
            Else
                epLogin.SetError(txtPassword, "")
            End If
            ' The counter goes up on every call, whether the input is valid or not and before any
            ' database lookup. After three calls, wp_Login sees 3 and refuses further attempts, so
            ' the user gets three attempts in total.
            wl_TryCount = wl_TryCount + 1

            '   Exit if invalid
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wf_Isvalid")
        End Try
    End Function

    '============================================================================
    ' FUNCTION to add a new value to db tables
    ' NAME            : wp_Add
    ' DESCRIPTION     : Adds a new record to the table
    '============================================================================
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    '============================================================================
    ' FUNCTION to clear values from the form
    ' NAME            : wp_Clear
    ' DESCRIPTION     : Resets the form to initial state
    '============================================================================
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        ' Empties both boxes and puts the cursor back in the login box. Error icons from epLogin
        ' are not cleared here.
        Try
            txtLogin.Text = ""
            txtPassword.Text = ""
            txtLogin.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Clear")
        End Try
    End Sub

    '============================================================================
    ' FUNCTION to delete values from the db tables
    ' NAME            : wp_Delete
    ' DESCRIPTION     : Deletes a record from the db table 
    '============================================================================
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    '============================================================================
    ' FUNCTION to find values from the db tables & 
    ' make them available for editing if any
    ' NAME            : wp_Edit
    ' DESCRIPTION     : Edits a record from the database table
    '============================================================================
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    '============================================================================
    ' FUNCTION to find values from the db tables & make them available for editing if any
    ' NAME            : wp_Fill
    ' DESCRIPTION     : fills grid
    '============================================================================
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub

    '============================================================================
    ' FUNCTION to find values from the db tables and show in the form
    ' NAME            : wp_Retrive
    ' DESCRIPTION     : Get values from db tables and show in the form
    '============================================================================
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' The result goes into gl_EmpID, which wp_Login reads. A positive value is a matching
        ' active employee, -1 is the fixed pair checked first, and 0 is no match.
        Dim ldt_Emplogin As New DataTable
        Try
            ' This exact name and password pair skips the Employee query. wp_Login treats -1 as a
            ' direct route to the main form.
            If (txtLogin.Text = "sysadmin") And (txtPassword.Text = "<ADMIN_PASSWORD>") Then
                gl_EmpID = -1
                Exit Sub
            End If

            ' Single quotes are doubled so the typed text stays inside the SQL string literal. For
            ' example, O'Neil becomes O''Neil. The trimmed values are used in the query.
            Dim ls_LoginID As String = Trim(txtLogin.Text.Replace("'", "''"))
            Dim ls_Password As String = Trim(txtPassword.Text.Replace("'", "''"))
            Dim ls_SQL As String = " SELECT empID,profID,empName,empLoginID,empPassword" & _
                               " FROM Employee " & _
                               " WHERE empLoginID='" & ls_LoginID & "'" & _
                               " AND empPassword='" & ls_Password & "'" & _
                               " AND empIsActive = " & ClsValueParser.BooleanValue(True)
            ' Only the first returned row is read below, so if login IDs repeat, the first match
            ' decides.
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Emplogin)
            If ldt_Emplogin.Rows.Count > 0 Then
                ' A second check compares the raw typed password with the stored one using
                ' Contains. If it fails, the result is treated the same as a missing row.
                If Trim(txtPassword.Text.Contains(ldt_Emplogin.Rows(0)("empPassword"))) Then
                    ' gl_ProfileID set here is what wf_GetRightsEmployee uses later to look up
                    ' rights.
                    gl_EmpID = ldt_Emplogin.Rows(0)("empID")
                    gl_ProfileID = ldt_Emplogin.Rows(0)("profID")
                    gs_EmpName = ldt_Emplogin.Rows(0)("empName")
                Else
                    gl_EmpID = 0
                End If
            Else
                gl_EmpID = 0
            End If
        Catch ex As Exception
            ' If an exception occurs, gl_EmpID may keep the value it held before this call,
            ' because the assignments above may not have run.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Retrieve")
        Finally
            ldt_Emplogin = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Maps edition values 1, 2, 3 and 6 to the edition and client type of clsLkey. Values 4 and 5,
    ''' and anything outside 1 to 6, leave both at 0. A licence key is then derived from the drive
    ''' serial and compared with the key stored in the INI.
    ''' </summary>
    Private Sub wp_ValidLkey()
        Dim ll_EnumEditon As Long
        Dim ll_EnumClientType As Long
        Dim lo_LKey As New clsLkey
        Select Case lg_Edition
            Case 1 To 6
                Select Case lg_Edition
                    Case 1
                        ll_EnumEditon = clsLkey.eEdition.Basic
                        ll_EnumClientType = clsLkey.eClientType.SMB
                    Case 6
                        ll_EnumEditon = clsLkey.eEdition.ChannelPartner
                        ll_EnumClientType = clsLkey.eClientType.SMB
                    Case 2
                        ll_EnumEditon = clsLkey.eEdition.Standard
                        ll_EnumClientType = clsLkey.eClientType.Enterprise
                    Case 3
                        ll_EnumEditon = clsLkey.eEdition.Enterprise
                        ll_EnumClientType = clsLkey.eClientType.Enterprise
                End Select
        End Select
        Dim ls_HDDSerialNo As String = lo_LKey.GetDriveSerialNumber(ll_EnumEditon, ll_EnumClientType)
        Dim ls_LKey As String = lo_LKey.GetLicenceKey(ls_HDDSerialNo)
        Dim ls_ReadIniLkey As String = wf_ReadIni_LicenseKey("LKey")
        lo_LKey = Nothing
        ' A matching key hides the demo label and goes on to check the support key. A mismatch
        ' shows the label and leaves lblSupport as it was.
        If ls_LKey = ls_ReadIniLkey Then
            lblDemo.Visible = False
            wp_ValidAMCKey(ls_LKey)
        Else
            lblDemo.Visible = True
        End If
        lo_LKey = Nothing
    End Sub

    ''' <summary>
    ''' Reads the support key from the INI and checks it against the licence key passed in. For a
    ''' valid key the support level becomes the text prefix and the support date is appended. Any
    ''' other result shows "No Support".
    ''' </summary>
    Private Sub wp_ValidAMCKey(ByVal lKey As String)
        Dim lo_LKey As New clsLkey
        Dim ll_EnumAMCType As clsLkey.eAMCType
        Dim ls_Status As String = ""
        Dim ls_AMCKey As String = wf_ReadIni_LicenseKey("AMCKey")
        If lo_LKey.IsvalidAMCKey(ls_AMCKey, lKey) Then
            ' A support type that none of these cases match leaves the prefix empty, so only the
            ' date is written.
            Select Case lo_LKey.getSupportType(ls_AMCKey)
                Case clsLkey.eAMCType.Basic
                    ls_Status = "Basic Support expires on  "
                Case clsLkey.eAMCType.Standard
                    ls_Status = "Standard Support expires on "
                Case clsLkey.eAMCType.Premium
                    ls_Status = "Premium Support expires on "
            End Select
            ls_Status = ls_Status & Format(lo_LKey.getAmcDate(ls_AMCKey), "dd MMM yyy")
        Else
            ls_Status = "No Support"
        End If
        lblSupport.Text = ls_Status
        lo_LKey = Nothing
    End Sub

    ''' <summary>
    ''' Reads the highest data version number. It returns True only for 102. For 101 it offers an
    ''' upgrade and returns False whatever the answer. Any other value, or any exception, shows an
    ''' error, opens a web page and exits. If no row comes back, nothing is shown and the result
    ''' stays False.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        Dim dt_DataTable As New DataTable
        Dim ll_Answer As Long
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            clsDataStore.Access.FillStatement(ls_SQL, dt_DataTable)

            If dt_DataTable.Rows.Count > 0 Then
                ' Only the exact values 102 and 101 are handled. Any other maximum, higher or
                ' lower, falls through to the error branch.
                If dt_DataTable.Rows(0)("MAXDavID") = 102 Then
                    wf_IsValidDataVersion = True
                ElseIf dt_DataTable.Rows(0)("MAXDavID") = 101 Then
                    ll_Answer = MsgBox("Older version of TimeTracker Lite data detected " & vbCrLf & _
                                     "Do you wish to upgrade data from 2014 to 2015?", MsgBoxStyle.YesNo, "Upgrade Data to 2015")
                    If ll_Answer = MsgBoxResult.Yes Then
                        ' Choosing Yes hands over to the upgrade form and hides the login. The
                        ' caller still receives False, so no splash is opened from this path.
                        frmUpgrade.Show()
                        Me.Hide()
                        wf_IsValidDataVersion = False
                    Else
                        wf_IsValidDataVersion = False
                    End If
                Else
                    MsgBox("Invalid data file" & vbCrLf & _
                           "You may have restored backup that is not compatible with this version of TimeTracker Lite." & vbCrLf & _
                           "For more information, kindly contact Galbetia.example" & vbCrLf & _
                           "Current Data version is " & dt_DataTable.Rows(0)("MAXDavID"), MsgBoxStyle.Critical, "TimeTracker")
                    Call wp_ProcessInfo("http://www.spinsolite.example/index.htm?Source=TimeTracker_Lite")
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            ' A failed query or comparison is reported like an unknown data version, with the text
            ' ERROR in place of the number.
            MsgBox("Invalid data file" & vbCrLf & _
               "You may have restored backup that is not compatible with this version of TimeTracker Lite." & vbCrLf & _
               "For more information, kindly contact Galbetia.example" & vbCrLf & _
               "Current Data version is  ERROR", MsgBoxStyle.Critical, "TimeTracker")
            Call wp_ProcessInfo("http://www.spinsolite.example/index.htm?Source=TimeTracker_Lite")
            Application.Exit()
        Finally
            dt_DataTable = Nothing
            ls_SQL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' With UseShellExecute set, the shell opens the given target with its registered handler. This
    ''' is how the web links on this form are launched. Disposing the Process object releases only
    ''' the handle; the launched program keeps running.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim lo_Process As New Process()
            Dim lo_StartInfo As New ProcessStartInfo()
            lo_StartInfo.FileName = ProcessName
            lo_StartInfo.UseShellExecute = True
            lo_StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            lo_Process.StartInfo = lo_StartInfo
            lo_Process.Start()
            lo_Process.Dispose()
            lo_StartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    '============================================================================
    ' FUNCTION to Get System Seting values from database for sharepoint,dms,ftp,updater link,smtp etc
    ' NAME            : wp_GetValueFromDB
    '============================================================================
    Private Sub wp_GetValueFromDB()
        ' Loads system settings into shared values in four groups. The FTP and document-storage
        ' groups are queried only when their flags are set. A DBNull column becomes False or an
        ' empty string. If a group returns no row, its values keep whatever they held before.
        Dim ls_SQL As String
        Dim lo_DtFTP As New DataTable
        Dim lo_DtDMS As New DataTable
        Dim lo_DtBackupSetting As New DataTable
        Dim lo_DtRegistry As New DataTable
        Try


            '****************************************For Document Management*******************************************
            ls_SQL = "SELECT sscYesNo1,sscYesNo2,sscYesNo3 FROM SystemSettingsChild WHERE sspID = " & SystemSettingGroup.DocumentManagement
            clsDataStore.Access.FillStatement(ls_SQL, lo_DtRegistry)
            If lo_DtRegistry.Rows.Count > 0 Then
                If lo_DtRegistry.Rows(0).IsNull("sscYesNo1") Then
                    DMSEnable = False
                Else
                    DMSEnable = lo_DtRegistry.Rows(0)("sscYesNo1")
                End If
                If lo_DtRegistry.Rows(0).IsNull("sscYesNo2") Then
                    FTPEnable = False
                Else
                    FTPEnable = lo_DtRegistry.Rows(0)("sscYesNo2")
                End If
                If lo_DtRegistry.Rows(0).IsNull("sscYesNo3") Then
                    LinkEnable = False
                Else
                    LinkEnable = lo_DtRegistry.Rows(0)("sscYesNo3")
                End If
            End If


            ' FTPEnable comes from the document management row read just above, so that query has
            ' to run first.
            If FTPEnable = True Then
                '************************************For FTP Interface**************************************
                ls_SQL = "SELECT sscText1,sscText2,sscText3 FROM SystemSettingsChild WHERE sspID = " & SystemSettingGroup.FTPInterface
                clsDataStore.Access.FillStatement(ls_SQL, lo_DtFTP)
                If lo_DtFTP.Rows.Count > 0 Then
                    If lo_DtFTP.Rows(0).IsNull("sscText1") Then
                        FTPURL = ""
                    Else
                        FTPURL = lo_DtFTP.Rows(0)("sscText1")
                    End If
                    If lo_DtFTP.Rows(0).IsNull("sscText2") Then
                        FTPUserID = ""
                    Else
                        FTPUserID = lo_DtFTP.Rows(0)("sscText2")
                    End If
                    If lo_DtFTP.Rows(0).IsNull("sscText3") Then
                        FTPPassword = ""
                    Else
                        ' Only the third text column is passed through ClsEncryptDecrypt.Decrypt.
                        ' The URL and user ID are taken as stored.
                        FTPPassword = ClsEncryptDecrypt.Decrypt(lo_DtFTP.Rows(0)("sscText3"))
                    End If

                End If
            End If

            If DMSEnable = True Then

                ls_SQL = "SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & SystemSettingGroup.DocumentManagement_Document
                clsDataStore.Access.FillStatement(ls_SQL, lo_DtDMS)
                If lo_DtDMS.Rows.Count > 0 Then
                    If lo_DtDMS.Rows(0).IsNull("sscText1") Then
                        DMSPath = ""
                    Else
                        DMSPath = lo_DtDMS.Rows(0)("sscText1")
                    End If
                End If
            End If

            ' The backup settings are read every time, whatever the two flags above are set to.
            ls_SQL = "SELECT sscYesNo1,sscText1 FROM SystemSettingsChild WHERE sspID = " & SystemSettingGroup.DatabaseBackup
            clsDataStore.Access.FillStatement(ls_SQL, lo_DtBackupSetting)
            If lo_DtBackupSetting.Rows.Count > 0 Then
                If lo_DtBackupSetting.Rows(0).IsNull("sscYesNo1") Then
                    BackupEnable = False
                Else
                    BackupEnable = lo_DtBackupSetting.Rows(0)("sscYesNo1")
                End If
                If lo_DtBackupSetting.Rows(0).IsNull("sscText1") Then
                    BackupPath = ""
                Else
                    BackupPath = lo_DtBackupSetting.Rows(0)("sscText1")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#Region "Procedures Methods to Promote and Demote Items: User Defined"
    '============================================================================
    ' PROCEDURE to process login
    ' NAME            : wp_Login()
    ' DESCRIPTION     : Carries out the login process including entry in the logs
    '============================================================================
    Private Sub wp_Login()
        ' Flow: try limit, then input validation, then employee lookup, then routing on gl_EmpID.
        ' The try limit is checked before wf_Isvalid raises the count.
        Try
            If wl_TryCount < 3 Then
                If wf_Isvalid() Then
                    wp_Retrieve()
                    ' A positive ID goes through the license checks. -1 opens the main form
                    ' directly. 0 means no active employee matched.
                    If gl_EmpID > 0 Then
                        wp_LicenseValidate()
                    ElseIf gl_EmpID = -1 Then
                        Me.Hide()
                        ow_Main.Show()
                    Else
                        MsgBox("Invalid DataFile." & vbCrLf & "Contact Galbetia for more detail.", MsgBoxStyle.Critical)
                    End If
                End If
            Else
                ' The count is appended straight after the sentence, so the message ends like "try
                ' again.3".
                MsgBox("You have reached the maximum limit of tries. Please close the application and try again." & wl_TryCount, MsgBoxStyle.Critical, "TimeTracker")
                picLogin.Enabled = False
                btnlogin.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' First reads the server date into gdt_SQLDate, then checks the data version and opens a
    ''' splash. The Basic edition stops there. For other editions the license checks below still run
    ''' after a splash has been opened.
    ''' </summary>
    Private Sub wp_LicenseValidate()
        Try
            '====================== SQL Login Time ======================
            Dim ls_SQL As String = "SELECT " & ClsValueParser.GetdbDate()
            gdt_SQLDate = clsDataStore.Access.GetSingleValue(ls_SQL)

            Dim ll_Answer As Long
            If wf_IsValidDataVersion() Then
                Dim ldt_date As DateTime
                ldt_date = DateTime.Now
                ' The string literal is converted to a Date for this comparison. On or after that
                ' day the expired splash is shown instead of the normal one.
                If ldt_date >= "2015/12/31" Then
                    frmliteexpiredSplash.Show()
                    Me.Hide()
                Else
                    Call frmlitesplash.Show()
                    Me.Hide()
                End If
            End If

            If lg_Edition = eEdition.Basic Then
                Exit Sub
            End If

            ' A Trial license checks the free trial, then the edition value 3, and otherwise shows
            ' the splash. Every other license type has to match the name, version and edition
            ' built in frmLogin_Load before its activity and user count are checked.
            Select Case lg_LicenseType
                '====================== Validate eLicenseType.Trial ======================
                Case eLicenseType.Trial
                    If wf_IsFreeTrialExpired() Then
                        ll_Answer = MsgBox("You have reached the maximum limit of 10 entries" & vbCrLf & _
                                     "Kindly register to extend trial period or to buy product " & vbCrLf & _
                                     "For more information contact Oakridge Software." & vbCrLf & vbCrLf & _
                                     "Do you wish to register?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "TimeTracker")
                        If ll_Answer = MsgBoxResult.Yes Then
                            frmRegister.Show()
                        End If
                        Exit Sub
                    ElseIf lg_Edition = 3 Then
                        ll_Answer = MsgBox("Please register your copy" & vbCrLf & "Do you wish to register?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "TimeTracker")
                        If ll_Answer = MsgBoxResult.Yes Then
                            frmRegister.Show()
                        End If
                        Exit Sub
                    Else
                        frmSplash.Show()
                        Me.Hide()
                    End If
                    '====================== Validate eLicenseType.Registered ======================
                Case Else
                    ' These three checks compare text exactly. For example, a license whose
                    ' version text differs from "3 R 1.45" in any character stops here.
                    If Not og_License.ProductName = Product_Name Then
                        MsgBox("Product name does not match " & vbCrLf & "Current product name : " & Product_Name & vbCrLf & "Registered product name : " & og_License.ProductName, MsgBoxStyle.Critical, "TimeTracker")
                        Exit Sub
                    End If
                    If Not og_License.ProductVersion = Product_Version Then
                        MsgBox("Version does not match " & vbCrLf & "Current version : " & Product_Version & vbCrLf & "Registered version : " & og_License.ProductVersion, MsgBoxStyle.Critical, "TimeTracker")
                        Exit Sub
                    End If
                    If Not og_License.ProductEdition = Product_Edition Then
                        MsgBox("Edition does not match " & vbCrLf & "Current edition : " & Product_Edition & vbCrLf & "Registered edition " & og_License.ProductEdition, MsgBoxStyle.Critical, "TimeTracker")
                        Exit Sub
                    End If
                    og_License.IsValid()
                    ' An inactive license can only be updated by a user for whom
                    ' wf_GetRightsRegistration returns True.
                    If Not og_License.IsActive() Then
                        ll_Answer = MsgBox("Your product license is " + og_License.Status & vbCrLf & "Do you wish to update the License?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "TimeTracker")
                        If ll_Answer = MsgBoxResult.Yes Then
                            If wf_GetRightsRegistration() Then
                                frmRegister.Show()
                            Else
                                MsgBox("You are not authorized to update License Details." & vbCrLf & "Kindly contact System Administrator " & vbCrLf & "For more details contact Oakridge Software", MsgBoxStyle.Critical, "TimeTracker")
                            End If
                        End If
                    Else
                        Dim ll_ActiveUser As Long
                        ls_SQL = "SELECT COUNT(empID) FROM Employee " & _
                                " WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                        ll_ActiveUser = clsDataStore.Access.GetSingleValue(ls_SQL)
                        ' The check is strict. With NoOfUsers at 10, exactly 10 active employees
                        ' pass, while 12 trigger the prompt to deactivate users.
                        If ll_ActiveUser > og_License.NoOfUsers Then
                            ll_Answer = MsgBox("Your product license is Blocked " + vbCrLf & "Your no. of Licensed user(s) have exceeded the max limit of " + _
                                                CStr(og_License.NoOfUsers) + " user(s)" + vbCrLf + "You can deactivate additional user(s) to continue using product" + vbCrLf + _
                                                "Do you wish to deactivate the user(s) now?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "TimeTracker")
                            If ll_Answer = MsgBoxResult.Yes Then
                                If wf_GetRightsEmployee() Then
                                    frmEmployee.LoadEmployee = ModuleName.emplloyee
                                    frmEmployee.Show()
                                Else
                                    MsgBox("You have no access of Employee master", MsgBoxStyle.Critical, "TimeTracker")
                                End If
                            End If
                        ElseIf og_License.GetExpiryDays() <= 30 Then
                            ' Reached for any expiry count of 30 or below, as long as the user
                            ' limit was not exceeded.
                            frmAMCExpired.Show()
                            Me.Hide()
                        ElseIf lg_LicenseType = eLicenseType.RegisteredTrial Then
                            frmSplash.Show()
                            Me.Hide()
                        Else
                            '********************************************For task validation********************************************************
                            ls_SQL = "SELECT COUNT(tsID) FROM Task"
                            Dim ll_NumTasks As Long
                            ll_NumTasks = clsDataStore.Access.GetSingleValue(ls_SQL)

                            ' An empty Task table hides the login and opens the setup wizard
                            ' modally. Otherwise the main form opens.
                            If ll_NumTasks = 0 Then
                                Me.Hide()
                                objfrmWizard = New frmWizard()
                                objfrmWizard.ShowDialog()
                            Else
                                ow_Main.Show()
                                Me.Hide()
                            End If
                        End If
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Builds a SQL Server connection string from the INI values and tries to open it. The result
    ''' is True only when Open succeeds. On failure the exception text goes to statusmsg and the
    ''' result stays False.
    ''' </summary>
    Private Function wf_CheckConnectivity(Optional ByRef statusmsg As String = "") As Boolean
        Dim lo_TestConnection As New SqlClient.SqlConnection
        wf_CheckConnectivity = False
        Try
            With lo_TestConnection
                .ConnectionString = "Persist Security Info = False;" & _
                "User ID = " & wf_ReadINI_SQLUserID() & _
                ";password = " & wf_ReadINI_SQLPassword() & _
                ";Initial Catalog = " & wf_ReadINI_SQLDBName() & _
                ";Data Source = " & wf_ReadINI_SQLServer() & ""
                lo_TestConnection.Open()
                ' Open either leaves the state at Open, which has the value 1 and becomes True, or
                ' throws. So this line is only reached on success.
                wf_CheckConnectivity = CBool(lo_TestConnection.State)
                statusmsg = "Connection Succeeded"
            End With
        Catch exp As Exception
            statusmsg = exp.Message
        Finally
            ' Close and Dispose run whether or not Open succeeded.
            lo_TestConnection.Close()
            lo_TestConnection.Dispose()
            lo_TestConnection = Nothing
        End Try
    End Function

    Private Function wf_GetRightsEmployee() As Boolean
        Dim lb_Rights As Boolean = False
        Try
            ' Reads the view right of the current profile for module 28. gl_ProfileID must already
            ' be set by wp_Retrieve.
            Dim ls_sql As String = "SELECT prCanView FROM ProfileRights " & _
                                   " WHERE ProfID = " & gl_ProfileID & _
                                    " AND modID = " & 28
            lb_Rights = clsDataStore.Access.GetSingleValue(ls_sql)
            If lb_Rights Then
                wf_GetRightsEmployee = True
            Else
                wf_GetRightsEmployee = False
            End If
        Catch ex As Exception
            ' After an error the function returns its default False, so the caller reports that
            ' the user has no access.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

#End Region

    Private Sub wp_Button_exit()
        Try
            ' Opens the web page first, then asks the application to exit.
            wp_ProcessInfo("http://www.galbetia.example/index.htm?Source=TimeTracker_Lite")
            Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
End Class
