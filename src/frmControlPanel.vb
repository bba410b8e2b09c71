' Shows icons for the FTP, DMS and backup features and gives each a context menu that turns it on
' or off and opens its settings dialog. wp_Fill reads the shared FTPEnable, DMSEnable, LinkEnable
' and BackupEnable flags, sets icon visibility and the Enable/Disable menu captions, then lines
' the visible icons up from the left. Each toggle handler writes sscYesNo1 in SystemSettingsChild
' for the feature's sspID, flips its caption and updates the matching shared flag, so a later
' wp_Fill shows the new state. Load calls wp_Fill before applying the edition 8 restrictions.
Imports System.Windows.Forms
Public Class frmControlPanel
    Implements IMaster
    ''' <summary>
    ''' Copies of the shared flags taken at the start of wp_Fill, so the visibility checks below use
    ''' the values read at that moment.
    ''' </summary>
    Private wb_FTPEnabled As Boolean
    Private wb_DMSEnabled As Boolean
    Private wb_LinkEnabled As Boolean
    Private wb_BackupEnabled As Boolean

    Private objCB As New clsControlBind

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim dtCheck As New DataTable

        Try
            ' DMSEnable, FTPEnable and LinkEnable are not declared in this class, so these read
            ' the shared values that the toggle handlers write through BasCommon.
            wb_DMSEnabled = DMSEnable
            wb_FTPEnabled = FTPEnable
            wb_LinkEnabled = LinkEnable

            ' The FTP flag shows or hides the whole pcControlPanel icon. The menu caption is set
            ' to the action the next click will take, and tsmiEnable_Click reads that caption to
            ' decide which way to toggle.
            If wb_FTPEnabled = True Then
                pcControlPanel.Visible = True
                tsmiEnable.Text = "Disable"
            Else
                pcControlPanel.Visible = False
                tsmiEnable.Text = "Enable"
            End If

            If wb_DMSEnabled = True Then
                pbDMS.Visible = True
                cmsDMSEnabled.Text = "Disable"
            Else
                pbDMS.Visible = False
                cmsDMSEnabled.Text = "Enable"
            End If

            ' The backup icon stays visible either way. Only its properties item is enabled or
            ' disabled here.
            If BackupEnable = True Then
                tsmiBkPro.Enabled = True
                tsmiBkEnabled.Text = "Disable"
            Else
                tsmiBkPro.Enabled = False
                tsmiBkEnabled.Text = "Enable"
            End If

            ' Visible icons go into fixed slots on row y=121 at x=198, 336 and 474, which are 138
            ' pixels apart, filled from the left. For example, with FTP hidden and DMS and backup
            ' shown, DMS takes 198 and backup takes 336. pbBackupPath.Visible is not set in this
            ' method, so it keeps whatever state it already has.
            If pcControlPanel.Visible = False And pbDMS.Visible = True And pbBackupPath.Visible = True Then
                pbDMS.Location = New Point(198, 121)
                pbBackupPath.Location = New Point(336, 121)

            ElseIf pcControlPanel.Visible = False And pbDMS.Visible = False And pbBackupPath.Visible = True Then
                pbBackupPath.Location = New Point(198, 121)

            ElseIf pcControlPanel.Visible = False And pbDMS.Visible = False And pbBackupPath.Visible = True Then
                pbBackupPath.Location = New Point(198, 121)

            ElseIf pbDMS.Visible = False And pcControlPanel.Visible = True And pbBackupPath.Visible = True Then
                pcControlPanel.Location = New Point(198, 121)
                pbBackupPath.Location = New Point(336, 121)

            ElseIf pcControlPanel.Visible = False And pbDMS.Visible = True And pbBackupPath.Visible = False Then
                pbDMS.Location = New Point(198, 121)

            ElseIf pcControlPanel.Visible = False And pbBackupPath.Visible = False And pbDMS.Visible = True Then
                pbDMS.Location = New Point(198, 121)

            ElseIf pbDMS.Visible = True And pbBackupPath.Visible = True And pcControlPanel.Visible = False Then
                pbDMS.Location = New Point(198, 121)
                pbBackupPath.Location = New Point(336, 121)

            ElseIf pcControlPanel.Visible = True And pbDMS.Visible = True And pbBackupPath.Visible = True Then
                pcControlPanel.Location = New Point(198, 121)
                pbDMS.Location = New Point(336, 121)
                pbBackupPath.Location = New Point(474, 121)

            ElseIf pcControlPanel.Visible = False And pbDMS.Visible = False And pbBackupPath.Visible = False Then

            ElseIf pcControlPanel.Visible = True And pbDMS.Visible = False And pbBackupPath.Visible = False Then
                pcControlPanel.Location = New Point(198, 121)
            Else
                pcControlPanel.Location = New Point(198, 121)
                pbDMS.Location = New Point(336, 121)
                pbBackupPath.Location = New Point(474, 121)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmControlPanel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clears the shared reference to this form once it has closed, so that reference no
            ' longer points at a closed instance.
            ObjectForm.objfrmControlPanel = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' wp_Fill must run first. The edition 8 block below overrides the visibility and
            ' position that wp_Fill sets, hiding the DMS icons and moving the backup icon to x=45.
            wp_Fill()
            Me.Icon = My.Resources.GalbetiaLogo
            If lg_Edition = 8 Then
                tsmiProperties.Enabled = False
                tsmiDMSPro.Enabled = False
                tsmiBkPro.Enabled = False
                pbDMSSettings.Visible = False
                pbDMS.Visible = False
                pbBackupPath.Location = New Point(45, 121)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region " Toolbar "

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Context Menu "
    Private Sub tsmiFTPSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub tsmiEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEnable.Click
        Dim strSQL, strChecking As String
        Dim Number As Long
        ' This local shadows the shared FTPEnable, which is why the shared flag is written below
        ' as BasCommon.FTPEnable.
        Dim FTPEnable As Boolean

        Try

            ' Counts the settings rows for the AttachmentS parent. A count of 0 means the setting
            ' has never been stored.
            strSQL = "SELECT COUNT(sspID) FROM SystemSettingsChild " & _
                     " WHERE sspID = " & eSystemSettingsParent.AttachmentS
            Number = clsDataStore.Access.GetSingleValue(strSQL)

            ' If no row exists yet, a row is inserted with sscYesNo1 true whatever the caption
            ' says, so the first click on a fresh database always enables FTP.
            If Number = 0 Then
                strChecking = "INSERT INTO SystemSettingsChild(sspID,sscYesNo1) " & _
                " VALUES(" & eSystemSettingsParent.AttachmentS & "," & ClsValueParser.BooleanValue(True) & ")"
                clsDataStore.Access.InsertStatement(strChecking)

                Me.tsmiProperties.Enabled = True
                Me.tsmiEnable.Text = "Disable"
                BasCommon.FTPEnable = True

            Else
                ' The caption is the toggle state. "Enable" writes true and "Disable" writes
                ' false. Any other caption text leaves both the database and the UI unchanged.
                If tsmiEnable.Text = "Enable" Then
                    FTPEnable = True
                    strChecking = "UPDATE SystemSettingsChild " & _
                 " SET sscYesNo1 = " & ClsValueParser.BooleanValue(FTPEnable) & _
                 "" & " WHERE sspID = " & eSystemSettingsParent.AttachmentS

                    clsDataStore.Access.UpdateStatement(strChecking)

                    Me.tsmiProperties.Enabled = True
                    Me.tsmiEnable.Text = "Disable"
                    BasCommon.FTPEnable = True

                ElseIf tsmiEnable.Text = "Disable" Then
                    FTPEnable = False
                    strChecking = "UPDATE SystemSettingsChild " & _
                     " SET sscYesNo1 = " & ClsValueParser.BooleanValue(FTPEnable) & _
                     "" & " WHERE sspID = " & eSystemSettingsParent.AttachmentS

                    clsDataStore.Access.UpdateStatement(strChecking)

                    ' Disabling FTP also greys out its Properties item, so the FTP settings dialog
                    ' can only be opened while the feature is on.
                    Me.tsmiProperties.Enabled = False
                    Me.tsmiEnable.Text = "Enable"
                    BasCommon.FTPEnable = False

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProperties.Click
        Try
            ' ShowDialog is modal and blocks until the FTP settings dialog closes. The instance is
            ' local and is created again on each click.
            Dim objfrmFTPControlPanel As New frmFTPControlPanel

            objfrmFTPControlPanel.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub cmsDMSEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsDMSEnabled.Click
        Dim strSQL, strChecking As String
        Dim Number As Long
        ' This local shadows the shared DMSEnable, so the shared flag is written below as
        ' BasCommon.DMSEnable.
        Dim DMSEnable As Boolean

        Try

            ' Same count-then-insert-or-update pattern as tsmiEnable_Click, but keyed on the
            ' Attachment parent instead of AttachmentS.
            strSQL = "SELECT COUNT(sspID) FROM SystemSettingsChild " & _
                     " WHERE sspID = " & eSystemSettingsParent.Attachment
            Number = clsDataStore.Access.GetSingleValue(strSQL)

            ' On first use, a row is inserted with sscYesNo1 true and DMS becomes enabled whatever
            ' the caption says.
            If Number = 0 Then
                strChecking = "INSERT INTO SystemSettingsChild(sspID,sscYesNo1) " & _
                " VALUES(" & eSystemSettingsParent.Attachment & "," & ClsValueParser.BooleanValue(True) & ")"
                clsDataStore.Access.InsertStatement(strChecking)

                Me.tsmiDMSPro.Enabled = True
                Me.cmsDMSEnabled.Text = "Disable"
                BasCommon.DMSEnable = True
            Else
                ' The "Enable" or "Disable" caption decides the value written to sscYesNo1 and the
                ' new caption.
                If cmsDMSEnabled.Text = "Enable" Then
                    DMSEnable = True
                    strChecking = "UPDATE SystemSettingsChild " & _
                 " SET sscYesNo1 = " & ClsValueParser.BooleanValue(DMSEnable) & _
                 "" & " WHERE sspID = " & eSystemSettingsParent.Attachment

                    clsDataStore.Access.UpdateStatement(strChecking)

                    Me.tsmiDMSPro.Enabled = True
                    Me.cmsDMSEnabled.Text = "Disable"
                    BasCommon.DMSEnable = True

                ElseIf cmsDMSEnabled.Text = "Disable" Then
                    DMSEnable = False
                    strChecking = "UPDATE SystemSettingsChild " & _
                     " SET sscYesNo1 = " & ClsValueParser.BooleanValue(DMSEnable) & _
                     "" & " WHERE sspID = " & eSystemSettingsParent.Attachment

                    clsDataStore.Access.UpdateStatement(strChecking)

                    ' Turning DMS off also disables tsmiDMSPro, which blocks access to the DMS
                    ' settings dialog.
                    Me.tsmiDMSPro.Enabled = False
                    Me.cmsDMSEnabled.Text = "Enable"
                    BasCommon.DMSEnable = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiDMSPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDMSPro.Click
        Try
            Dim objfrmDMSControlPanel As New frmDMSControlPanel
            objfrmDMSControlPanel.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Backup only issues an UPDATE for the Backup parent. No row is counted or inserted here, so
    ''' an UPDATE that matches no row writes nothing while the caption and the shared flag still
    ''' flip.
    ''' </summary>
    Private Sub tsmiBkEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBkEnabled.Click
        Dim strChecking As String
        Dim Number As Long
        Dim IsEnable As Boolean

        Try

            If tsmiBkEnabled.Text = "Enable" Then
                IsEnable = True
                strChecking = "UPDATE SystemSettingsChild " & _
                 " SET sscYesNo1 = " & ClsValueParser.BooleanValue(IsEnable) & _
                 "" & " WHERE sspID = " & eSystemSettingsParent.Backup

                clsDataStore.Access.UpdateStatement(strChecking)

                Me.tsmiBkPro.Enabled = True
                Me.tsmiBkEnabled.Text = "Disable"
                ' Assigns the shared BackupEnable directly, because no local of that name exists
                ' in this method. wp_Fill reads this value to set the caption the next time it
                ' runs.
                BackupEnable = IsEnable
            ElseIf tsmiBkEnabled.Text = "Disable" Then
                IsEnable = False
                strChecking = "UPDATE SystemSettingsChild " & _
                 " SET sscYesNo1 = " & ClsValueParser.BooleanValue(IsEnable) & _
                 "" & " WHERE sspID = " & eSystemSettingsParent.Backup

                clsDataStore.Access.UpdateStatement(strChecking)

                Me.tsmiBkPro.Enabled = False
                Me.tsmiBkEnabled.Text = "Enable"
                BackupEnable = IsEnable
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiBkPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBkPro.Click
        Try
            ' Opens the backup settings dialog modally. It can only be reached while tsmiBkPro is
            ' enabled, which means backup is on and the edition is not 8.
            Dim objfrmBackupControlPanel As New frmBackupControlPanel
            objfrmBackupControlPanel.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiDMSSettProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDMSSettProperties.Click
        Try
            Dim objfrmDMSSettings As New frmDMSSettings
            objfrmDMSSettings.ShowDialog()
            ' After the modal DMS settings dialog closes, wp_Fill re-reads the shared flags and
            ' redoes the captions and icon layout. The edition 8 adjustments from Load are not
            ' re-applied here.
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
