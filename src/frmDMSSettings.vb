''' <summary>
''' Loads three yes/no DMS switches from SystemSettingsChild into a settings object shown in a
''' property grid, and writes them back on save. On load, wp_Fill reads the row for the DMS parent
''' id, turns null columns into False and binds objCB to pgDMSSettings, which then edits objCB in
''' place. Save calls wp_Edit, which writes objCB's flags to the same three columns and then copies
''' them into BasCommon for the running program. objCB is the state both paths share.
''' </summary>
Public Class frmDMSSettings
    Implements IMaster

    Private objCB As New clsDMSSettings

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' The flags are read once, so the UPDATE and the BasCommon values below always match.
            Dim blnDMSAttachment As Boolean = objCB.AttachmentEnable
            Dim blnFTPAttachment As Boolean = objCB.AttachmentSEnable
            Dim blnLinkAttachment As Boolean = objCB.LinkEnable

            Dim strSqlStatement As String
            ' Column order matches wp_Fill: sscYesNo1 holds AttachmentEnable, sscYesNo2 holds
            ' AttachmentSEnable, sscYesNo3 holds LinkEnable.
            strSqlStatement = "UPDATE SystemSettingsChild SET " & _
                             " sscYesNo1 = " & ClsValueParser.BooleanValue(blnDMSAttachment) & "," & _
                             " sscYesNo2 = " & ClsValueParser.BooleanValue(blnFTPAttachment) & "," & _
                             " sscYesNo3 = " & ClsValueParser.BooleanValue(blnLinkAttachment) & " " & _
            " WHERE sspID = " & modLogin.eSystemSettingsParent.DMS
            clsDataStore.Access.UpdateStatement(strSqlStatement)
            MsgBox("DMS Settings saved!", MsgBoxStyle.Information, "TimeTracker")
            ' These lines run only if the update returned without throwing; on an exception the
            ' catch shows the message and BasCommon keeps its old values.
            BasCommon.DMSEnable = blnDMSAttachment
            BasCommon.FTPEnable = blnFTPAttachment
            BasCommon.LinkEnable = blnLinkAttachment
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim strSqlStatement As String

        Dim dtData As New DataTable
        Try
            strSqlStatement = "SELECT sscYesNo1,sscYesNo2,sscYesNo3 FROM SystemSettingsChild " & _
           " WHERE sspID = " & modLogin.eSystemSettingsParent.DMS & ""
            clsDataStore.Access.FillStatement(strSqlStatement, dtData)

            ' With no row, objCB keeps the values it was constructed with, and the grid is still
            ' bound below.
            If dtData.Rows.Count > 0 Then

                ' A null column counts as off; for example, a row with sscYesNo2 null gives
                ' AttachmentSEnable = False.
                If dtData.Rows(0).IsNull("sscYesNo1") Then
                    objCB.AttachmentEnable = False
                Else
                    objCB.AttachmentEnable = CBool(dtData.Rows(0).Item("sscYesNo1"))
                End If
                If dtData.Rows(0).IsNull("sscYesNo2") Then
                    objCB.AttachmentSEnable = False
                Else
                    objCB.AttachmentSEnable = CBool(dtData.Rows(0).Item("sscYesNo2"))
                End If
                If dtData.Rows(0).IsNull("sscYesNo3") Then
                    objCB.LinkEnable = False
                Else
                    objCB.LinkEnable = CBool(dtData.Rows(0).Item("sscYesNo3"))
                End If
            End If
            pgDMSSettings.SelectedObject = objCB
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmDMSSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' wp_Fill catches its own errors, so this handler only catches errors raised outside
            ' that method's own handler.
            Call wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Call wp_Edit()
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
End Class
