''' <summary>
''' Form that derives a licence key from an entered product key, and then a support key from that
''' licence key. Button1 passes the product key text through clsPKey.GetHDDNo and feeds the result
''' to clsLkey.GetLicenceKey, which fills txtLkey. btnAMCKey reads txtLkey, so a licence key must be
''' generated or typed before a support key is requested.
''' </summary>
Public Class Lkey
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lPkey As New clsPKey
        Dim lLkey As New clsLkey
        Dim structGeneratedLkey As String
        Dim strProductKey As String
        strProductKey = ""
        structGeneratedLkey = ""
        strProductKey = lPkey.GetHDDNo(Me.txtProductKey.Text)

        structGeneratedLkey = lLkey.GetLicenceKey(strProductKey)
        Me.txtLkey.Text = structGeneratedLkey

    End Sub

    Private Sub btnAMCKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAMCKey.Click
        Dim lPkey As New clsPKey
        Dim lLkey As New clsLkey
        Dim structLkey As String
        Dim SelectedAmcType As Int64
        structLkey = ""
        structLkey = txtLkey.Text
        ' The match is exact and case-sensitive, so "Standard" gives 2. Any other text, including
        ' an empty box, shows the message and leaves txtAmcKey unchanged.
        Select Case CStr(cboSupportType.Text)
            Case "Basic"
                SelectedAmcType = 1
            Case "Standard"
                SelectedAmcType = 2
            Case "Premium"
                SelectedAmcType = 3
            Case Else
                MsgBox("error -- Suport type --")
                Exit Sub
        End Select
        Me.txtAmcKey.Text = lLkey.GetAMCKey(Me.dtpExpirydate.Value, SelectedAmcType, structLkey, Me.txtOldAmcKey.Text)
    End Sub

    Private Sub frmCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared form reference on close.
            ObjectForm.ObjFrmLkey = Nothing
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub Lkey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
