Imports System.Data.OleDb

''' <summary>
''' Settings window for the FTP server that attachments go to, opened from frmControlPanel. The
''' address, user and password are kept in sscText1..3 of the SystemSettingsChild row sspID 3
''' (eSystemSettingsParent.AttachmentS, the row frmControlPanel's FTP switch uses); the password
''' is stored encrypted, as frmLogin decrypts it. The property grid edits objCB directly, so Save
''' writes whatever the user typed there.
''' </summary>
Public Class frmFTPControlPanel
    Implements IMaster

    ''' <summary>
    ''' The one settings object shared by wp_Fill, the property grid and wp_Edit; wp_Fill loads it
    ''' and the grid writes the user's edits straight into it.
    ''' </summary>
    Private objCB As New clsFTP

#Region "IMaster"

    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Return True
    End Function

    Public Sub wp_Add() Implements IMaster.wp_Add
    End Sub

    Public Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' Appending "" turns a Nothing property into an empty string before trimming; the
            ' password is not trimmed, so any leading or trailing spaces in it are kept.
            Dim ls_URL As String = Trim(objCB.FTP_URL & "")
            Dim ls_UserID As String = Trim(objCB.FTP_UserID & "")
            Dim ls_Password As String = objCB.FTP_Password & ""
            Dim ls_Stored As String = ""
            ' An empty password is stored as an empty string rather than encrypted, which matches
            ' wp_Fill treating an empty sscText3 as no password and skipping Decrypt.
            If ls_Password <> "" Then ls_Stored = ClsEncryptDecrypt.Encrypt(ls_Password)

            ' Insert when no row exists yet for this sspID, otherwise update it in place, so
            ' repeated saves do not add further rows.
            If wf_Fill("SELECT sscID FROM SystemSettingsChild WHERE sspID = ?", CInt(eSystemSettingsParent.AttachmentS)).Rows.Count = 0 Then
                ' The ? placeholders are positional, so the values must be passed in the same
                ' order as the columns they fill, with sspID last.
                wp_Execute("INSERT INTO SystemSettingsChild(sscText1,sscText2,sscText3,sspID) VALUES(?,?,?,?)", ls_URL, ls_UserID, ls_Stored, CInt(eSystemSettingsParent.AttachmentS))
            Else
                wp_Execute("UPDATE SystemSettingsChild SET sscText1 = ?, sscText2 = ?, sscText3 = ? WHERE sspID = ?", ls_URL, ls_UserID, ls_Stored, CInt(eSystemSettingsParent.AttachmentS))
            End If

            ' The settings in use change only after the save succeeds.
            BasCommon.FTPURL = ls_URL
            BasCommon.FTPUserID = ls_UserID
            ' The in-memory copy keeps the password in plain text; only the database copy is
            ' encrypted.
            BasCommon.FTPPassword = ls_Password
            MsgBox("FTP settings saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim ldt_FTP As DataTable = wf_Fill("SELECT sscText1, sscText2, sscText3 FROM SystemSettingsChild WHERE sspID = ?", CInt(eSystemSettingsParent.AttachmentS))
            If ldt_FTP.Rows.Count > 0 Then
                With ldt_FTP.Rows(0)
                    ' A NULL column becomes an empty string so the grid shows a blank field
                    ' instead of a DBNull value.
                    objCB.FTP_URL = IIf(IsDBNull(.Item("sscText1")), "", .Item("sscText1"))
                    objCB.FTP_UserID = IIf(IsDBNull(.Item("sscText2")), "", .Item("sscText2"))
                    If IsDBNull(.Item("sscText3")) OrElse CStr(.Item("sscText3")) = "" Then
                        objCB.FTP_Password = ""
                    Else
                        objCB.FTP_Password = ClsEncryptDecrypt.Decrypt(.Item("sscText3"))
                    End If
                End With
            End If
            ' The grid is bound even when no row exists, showing an empty object that a later Save
            ' inserts as the first row.
            pgFTPSettings.SelectedObject = objCB
            ObjectForm.gs_Dialog = "FTP"
        Catch ex As Exception
            ' When loading fails, Save is disabled so the partly filled object cannot overwrite
            ' the stored settings.
            btnSave.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
    End Sub

#End Region

    Private Sub frmFTPControlPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wp_Fill()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        wp_Edit()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Parameterised SQL"

    ''' <summary>
    ''' The values fill the ? placeholders of as_SQL in the order given; wp_Execute does the same
    ''' for statements that return no rows.
    ''' </summary>
    Private Shared Function wf_Fill(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object) As DataTable
        Return clsDataStore.Access.FillStatement(as_SQL, Nothing, ao_Values)
    End Function

    Private Shared Sub wp_Execute(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object)
        clsDataStore.Access.UpdateStatement(as_SQL, ao_Values)
    End Sub

#End Region

End Class
