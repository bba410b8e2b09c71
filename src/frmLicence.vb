' Runs product activation for the application. On load it builds a product key from the edition
' code in lg_Edition, a drive serial number and the application version, then fills the licence
' and AMC key boxes from values read back through wf_ReadIni_LicenseKey. The user can check a
' typed licence key against the key clsLkey derives from the same serial, or check an AMC key
' together with the licence key box; a match is registered and its box is locked. A popup menu
' exports the product details as a request template to the clipboard, to Notepad or to a new
' Outlook mail, and then disposes the form. Closing clears ObjectForm.ObjLicence.
Imports Microsoft.Office.Interop

Public Class frmLicence
    '--------------------------------------------------------------------------------
    'Class	: frmLicence
    'Descript: Used to Product activation.
    '          Generate Product Key, Register user Licence Key
    '          
    'created: 10-06-2010
    '--------------------------------------------------------------------------------

    Dim wl_Edition As String = ""

    ''' <summary>
    ''' Fills the product key first, then both key boxes, then wl_Edition. wl_Edition stays empty
    ''' for any lg_Edition other than 1, 2, 4 or 6, and the three export routines copy it, trailing
    ''' space included, into their Edition line.
    ''' </summary>
    Private Sub frmLicence_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wl_ProductKey, wl_LicenceKey As String
        Dim lo_Lkey As clsLkey

        wp_showPKey()

        lo_Lkey = New clsLkey
        ' Values stored earlier under the LKey and AMCKey entries reappear here, and both boxes
        ' remain editable at this point.
        wl_LicenceKey = wf_ReadIni_LicenseKey("LKey")
        txtLicenceKey.Text = wl_LicenceKey
        wl_ProductKey = wf_ReadIni_LicenseKey("AMCKey")
        txtAMCKey.Text = wl_ProductKey
        lo_Lkey = Nothing
        ' These labels mirror the same lg_Edition codes that wp_showPKey and wp_UpdateLkey map to
        ' clsLkey.eEdition values.
        Select Case lg_Edition
            Case 1
                wl_Edition = "Basic "
            Case 6
                wl_Edition = "My "
            Case 2
                wl_Edition = "Standard "
            Case 4
                wl_Edition = "Enterprise "

        End Select
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        wp_UpdateLkey()
    End Sub


    Private Sub picButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picButton.Click
        Try
            Dim lo_Point As Point = New Point 'This can be passed through a MouseClick event from the Control or can be done manually as I have done here  
            lo_Point.X = 2
            lo_Point.Y = 2
            ' Shows cmCopy at a 2 by 2 pixel offset from the top-left corner of picButton, so the
            ' menu opens over the button rather than at the mouse position.
            cmCopy.Show(picButton, lo_Point)
            lo_Point = Nothing

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub lblGalbetia_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblGalbetia.LinkClicked
        Dim ls_Path As String

        ' wp_ProcessInfo handles its own exceptions, so control always comes back here and the
        ' arrow cursor is restored.
        Cursor = Cursors.WaitCursor
        ls_Path = "http://www.galbetia.example/TimeTracker?Source=TimeTracker_Exe"
        wp_ProcessInfo(ls_Path)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub txtLicenceKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicenceKey.TextChanged

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim ls_Path As String

        Cursor = Cursors.WaitCursor
        ' Uses the same launch path as the link handler above, but without a query string.
        ls_Path = "http://www.galbetia.example/TimeTracker"
        wp_ProcessInfo(ls_Path)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiClipboard.Click
        wp_button_copy()
        ' The form is disposed right after the export, so picking any export item ends the dialog.
        Me.Dispose()
    End Sub

    Private Sub tsmiTextFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTextFile.Click
        wp_Notepad()
        ' wp_Notepad and wp_Mail catch their own errors, so the form is disposed here even when
        ' Notepad or Outlook fails.
        Me.Dispose()
    End Sub

    Private Sub tsmiMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMail.Click
        wp_Mail()
        Me.Dispose()
    End Sub

    Private Sub btnUpdateAmcKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAmcKey.Click
        ' The AMC key is judged against whatever the licence key box holds at that moment, whether
        ' that key has been registered or not.
        wp_UpdateAmcKey()
    End Sub

    ''' <summary>
    ''' Round-trips an AMC key through clsLkey. It builds a Premium key for a fixed date with empty
    ''' third and fourth arguments, then shows the key, the date getAmcDate reads back from it and
    ''' the support level getSupportType reports.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemp.Click
        Dim lo_LKey As clsLkey
        Dim ls_AMCKey As String
        Dim ld_Date As Date
        Dim lo_Type As clsLkey.eAMCType

        lo_LKey = New clsLkey
        ls_AMCKey = ""
        'date 01-02-2010
        ld_Date = CDate("01/02/2010")
        ls_AMCKey = lo_LKey.GetAMCKey(ld_Date, clsLkey.eAMCType.Premium, "", "")
        MsgBox(ls_AMCKey, MsgBoxStyle.OkOnly)
        MsgBox(lo_LKey.getAmcDate(ls_AMCKey), MsgBoxStyle.OkOnly)
        ' Codes 1 to 3 map to basic, standard and premium support, and any other code shows the
        ' error text.
        Select Case lo_LKey.getSupportType(ls_AMCKey)
            Case 1 : MsgBox("basic support", MsgBoxStyle.OkOnly)
            Case 2 : MsgBox(" Standard support", MsgBoxStyle.OkOnly)
            Case 3 : MsgBox(" Premium support", MsgBoxStyle.OkOnly)
            Case Else : MsgBox("Error support type", MsgBoxStyle.OkOnly)
        End Select

        lo_LKey = Nothing


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Close raises Closing and FormClosed, and both of those handlers clear
            ' ObjectForm.ObjLicence.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub frmLicence_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Another Closing handler can still cancel the close, so FormClosed below clears the
            ' same reference again; with both handlers in place it is Nothing once the form has
            ' really closed.
            ObjectForm.ObjLicence = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmLicence_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ObjectForm.ObjLicence = Nothing
    End Sub


    '=======================================================================
    'FUNCTION  : wp_showPKey
    'DESCRIPT  : show drive serial key
    'PARAMETERS: None
    'RETURNS   :
    'NOTES     :
    'CREATED   : 
    '=======================================================================
    Private Sub wp_showPKey()
        Dim ls_SerialNumber As String
        Dim lo_Lkey As clsLkey
        Dim lo_PKey As clsPKey
        Dim ls_PrdKey As String
        Dim lo_LK As clsLkey
        Dim ll_Edition, ll_ClientType As Long

        ' Codes 1 and 6 pair with a Local client type, and codes 2 and 4 pair with Server. Any
        ' other code leaves both Long values at 0 before they are passed to clsLkey.
        Select Case lg_Edition
            Case 1     'Basic
                ll_Edition = clsLkey.eEdition.Basic
                ll_ClientType = clsLkey.eClientType.Local
            Case 2     'Standard
                ll_Edition = clsLkey.eEdition.Standard
                ll_ClientType = clsLkey.eClientType.Server
            Case 6     'My
                ll_Edition = clsLkey.eEdition.My
                ll_ClientType = clsLkey.eClientType.Local
            Case 4     'Enterprise
                ll_Edition = clsLkey.eEdition.Enterprise
                ll_ClientType = clsLkey.eClientType.Server

        End Select

        lo_LK = New clsLkey
        ls_SerialNumber = lo_LK.GetDriveSerialNumber(ll_Edition, ll_ClientType)
        lo_Lkey = New clsLkey
        lo_PKey = New clsPKey


        ls_PrdKey = lo_LK.GetPrifix(ll_Edition, ll_ClientType) & "-" & Application.ProductVersion & "/" & lo_PKey.getPKey(ls_SerialNumber)
        lo_LK = Nothing
        txtProductKey.Text = ls_PrdKey
    End Sub

    Private Sub wp_UpdateLkey()
        Dim ls_Driveserial As String
        Dim ls_LKey As String
        Dim lo_Lkey As clsLkey
        Dim ll_Edition, ll_ClientType As Long

        lo_Lkey = New clsLkey
        ' A blank or spaces-only entry is rejected before any key is computed.
        If Trim(txtLicenceKey.Text) = "" Then
            MsgBox("Invalid Licence key !!!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Keeps the same edition and client type mapping as wp_showPKey, so GetDriveSerialNumber
        ' receives the same arguments that produced the serial behind the displayed product key.
        Select Case lg_Edition
            Case 1    'Basic
                ll_Edition = clsLkey.eEdition.Basic
                ll_ClientType = clsLkey.eClientType.Local
            Case 2     'Standard
                ll_Edition = clsLkey.eEdition.Standard
                ll_ClientType = clsLkey.eClientType.Server
            Case 6     'My
                ll_Edition = clsLkey.eEdition.My
                ll_ClientType = clsLkey.eClientType.Local
            Case 4     'Enterprise
                ll_Edition = clsLkey.eEdition.Enterprise
                ll_ClientType = clsLkey.eClientType.Server

        End Select

        ls_Driveserial = lo_Lkey.GetDriveSerialNumber(ll_Edition, ll_ClientType)
        ' The expected key is recomputed from the serial rather than read from storage, so the
        ' typed key passes only if it equals what GetLicenceKey derives from that serial.
        ls_LKey = lo_Lkey.GetLicenceKey(ls_Driveserial)

        ' The typed text is trimmed before the comparison. On a match the key is registered, both
        ' key boxes are locked and the product key box is replaced with fixed text.
        If ls_LKey = Trim(txtLicenceKey.Text) Then
            lo_Lkey.RegisterLicenseKey(ls_LKey)
            txtLicenceKey.Enabled = False
            txtProductKey.Text = "Registered Product"
            txtProductKey.Enabled = False
            MsgBox("Product Registered Successfully !", MsgBoxStyle.Information, "Registration Successful")
        Else
            MsgBox("Invalid Licence Key", MsgBoxStyle.Critical)
        End If

        lo_Lkey = Nothing
    End Sub

    '=======================================================================
    'FUNCTION  : wp_ProcessInfo
    'DESCRIPT  : launch web site through process info
    'PARAMETERS: string - static path
    'RETURNS   :
    'NOTES     :
    'CREATED   : 
    '=======================================================================
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Dim lo_Process As System.Diagnostics.Process
        Dim lo_ProcessStartInfo As System.Diagnostics.ProcessStartInfo

        Try
            lo_Process = New System.Diagnostics.Process
            lo_ProcessStartInfo = New System.Diagnostics.ProcessStartInfo

            lo_ProcessStartInfo.FileName = ProcessName
            ' UseShellExecute lets the shell open a URL with its registered handler instead of
            ' treating the text as an executable path.
            lo_ProcessStartInfo.UseShellExecute = True
            lo_ProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized

            lo_Process.StartInfo = lo_ProcessStartInfo

            ' The shared Process.Start launches directly from the start info, and the Process it
            ' returns is not kept.
            System.Diagnostics.Process.Start(lo_ProcessStartInfo)
            lo_Process.Dispose()
            lo_ProcessStartInfo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    '=======================================================================
    'FUNCTION  : wp_button_copy
    'DESCRIPT  : Send Licence details to user
    'PARAMETERS: none
    'RETURNS   :
    'NOTES     :
    'CREATED   : 11-Jan-2010
    '=======================================================================
    Private Sub wp_button_copy()

        ' This template repeats, with small spacing differences, the text in wp_Notepad and the
        ' wp_Mail body, so a layout change must be made in all three places.
        Clipboard.Clear()
        ' In the dd/MMM/yy pattern each slash is replaced by the current culture's date separator,
        ' so the Request Date line can differ between machines.
        Clipboard.SetText("----------Product Details---------------------------" & vbCrLf & vbCrLf & _
                        "Product Name : Time Tracker " & vbCrLf & "Edition : " & wl_Edition & vbCrLf & "Version : " & gs_MajorVer & " R " & gs_MinorVer & _
                        "." & gs_BuildVer & vbCrLf & _
                        "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbCrLf & "Product Key :" & vbCrLf & _
                        txtProductKey.Text & vbCrLf & vbCrLf & _
                        "----------Payment Details---------------------------" & vbCrLf & _
                        "Amount : " & vbCrLf & "Date : " & vbCrLf & "Cheque No. : " & vbCrLf & "Bank/Branch : " & _
                        vbCrLf & vbCrLf & vbCrLf & "----------Old License-------------------------------" & vbCrLf & _
                        "Old License Key in case of format" & vbCrLf & vbCrLf & "License Key : " & vbCrLf & vbCrLf & "AMC Key : " & _
                        vbCrLf & vbCrLf & "User Name : " & vbCrLf & vbCrLf & "----------For Official Use Only---------------------" & vbCrLf & vbCrLf & _
                        "AMC Expires On : " & vbCrLf & vbCrLf & "Verified By : ")
        MsgBox("Product key copied to clipboard, please use CTRL + V or Paste to paste the details in your mail", _
               MsgBoxStyle.Information, "TimeTracker")
    End Sub

    '=======================================================================
    'FUNCTION  : wp_UpdateAmcKey
    'DESCRIPT  : Validate AMCKEY
    'PARAMETERS: none
    'RETURNS   :
    'NOTES     :
    'CREATED   : 1602201
    '=======================================================================
    Private Sub wp_UpdateAmcKey()
        Dim ls_AmcKey, ls_DriveSerial, ls_LKey As String
        Dim lo_Lkey As clsLkey

        lo_Lkey = New clsLkey

        ls_LKey = txtLicenceKey.Text
        ls_AmcKey = txtAMCKey.Text
        ' IsvalidAMCKey also receives the licence key text, so the result depends on both boxes
        ' and not on the AMC key alone.
        If lo_Lkey.IsvalidAMCKey(ls_AmcKey, ls_LKey) = True Then
            lo_Lkey.RegisterAMCKey(ls_AmcKey)
            txtAMCKey.Enabled = False
            MsgBox("AMC Key  Registered Successfully !", MsgBoxStyle.Information, "Registration Successful")
        Else
            MsgBox("Invalid Licence Key", MsgBoxStyle.Critical)
        End If

        lo_Lkey = Nothing
    End Sub

    '=======================================================================
    'FUNCTION  : wp_Mail
    'DESCRIPT  : Launch outlook mail 
    'PARAMETERS: none
    'RETURNS   :
    'NOTES     :
    'CREATED   : 1602201
    '=======================================================================
    Private Sub wp_Mail()
        Dim objOutlook As Outlook.Application
        Dim objMail As Outlook.MailItem

        Try


            objOutlook = New Outlook.Application
            ' CreateItem returns a general item object, so it must be cast to MailItem before To,
            ' Subject and Body can be set.
            objMail = CType(objOutlook.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)

            objMail.To = "support@galbetia.example"
            objMail.Subject = "License request for Time Tracker " & wl_Edition & " - Ver " & Application.ProductVersion

            objMail.Body = "----------Product Details----------------------------" & vbCrLf & vbCrLf & _
                            "Product Name : Time Tracker " & vbCrLf & "Edition : " & wl_Edition & vbCrLf & "Version : " & gs_MajorVer & " R " & gs_MinorVer & _
                              "." & gs_BuildVer & vbCrLf & _
                               "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbCrLf & "Product Key :" & vbCrLf & _
                                txtProductKey.Text & vbCrLf & vbCrLf & _
                                "----------Payment Details---------------------------" & vbCrLf & _
                                "Amount : " & vbCrLf & "Date : " & vbCrLf & "Cheque No. : " & vbCrLf & "Bank/Branch : " & _
                                vbCrLf & vbCrLf & vbCrLf & "----------Old License-------------------------------" & _
                                vbCrLf & "Old License Key in case of format" & vbCrLf & vbCrLf & "License Key :" & vbCrLf & vbCrLf & "AMC Key :" & _
                                vbCrLf & vbCrLf & "User Name :" & vbCrLf & vbCrLf & "----------For Official Use Only---------------------" & vbCrLf & _
                                vbCrLf & "AMC Expires On :" & vbCrLf & vbCrLf & "Verified By :"
            ' Display only opens the draft for the user to edit and send; nothing is sent from
            ' this routine.
            objMail.Display()

        Catch ex As Exception
            ' Any interop failure while creating or filling the mail is reported here, so the
            ' calling menu handler still disposes the form.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Notepad()
        'Copies product details to clipboard
        'opens notepad
        'pastes content from clipboard in notepad
        Dim lo_ID As Object

        Try

            Clipboard.Clear()
            Clipboard.SetText("----------Product Details---------------------------" & vbCrLf & vbCrLf & _
                            "Product Name : Time Tracker " & vbCrLf & "Edition : " & wl_Edition & vbCrLf & "Version : " & gs_MajorVer & " R " & gs_MinorVer & _
                            "." & gs_BuildVer & vbCrLf & _
                            "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbCrLf & "Product Key : " & vbCrLf & _
                            txtProductKey.Text & vbCrLf & vbCrLf & _
                            "----------Payment Details---------------------------" & vbCrLf & _
                            "Amount : " & vbCrLf & "Date : " & vbCrLf & "Cheque No. : " & vbCrLf & "Bank/Branch : " & _
                            vbCrLf & vbCrLf & vbCrLf & "----------Old License-------------------------------" & vbCrLf & _
                            "Old License Key in case of format" & vbCrLf & vbCrLf & "License Key : " & vbCrLf & vbCrLf & "AMC Key : " & _
                            vbCrLf & vbCrLf & "User Name : " & vbCrLf & vbCrLf & "----------For Official Use Only---------------------" & vbCrLf & vbCrLf & _
                            "AMC Expires On : " & vbCrLf & vbCrLf & "Verified By : ")

            ' Shell returns the new process ID, which AppActivate uses to bring Notepad to the
            ' front so that the keystroke below reaches it.
            lo_ID = Shell("Notepad.exe", vbNormalFocus)
            AppActivate(lo_ID)
            ' Sends Ctrl with V to whichever window has focus, which pastes the text placed on the
            ' clipboard above; the clipboard must therefore be filled before Notepad starts.
            SendKeys.Send("^V")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
