''' <summary>
''' Lets the user record or change one overtime reason row in OTReasonTimesheet for a timesheet
''' entry. The caller sets TmID, OTID and OTHrs, and for an existing row also OTReason, Description
''' and HrsSpent, before the form loads. Load binds the reason list, shows the OT hours and, when
''' OTID is above zero, copies the stored values into the controls. Save validates first. It inserts
''' when OTID is 0 and otherwise updates by OTID. The form closes only if the insert or update did
''' not raise an error, which wb_SaveFailed records.
''' </summary>
Public Class frmOTReason
    Implements IMaster


    'Public properties
    Private wl_OTID As Long
    ''' <summary>
    ''' Timesheet id written into tmID by wp_Add only; wp_Edit leaves tmID unchanged.
    ''' </summary>
    Public Property TmID() As Long
        Get
            Return wl_TmID
        End Get
        Set(ByVal Value As Long)
            wl_TmID = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero means a new row, so Save inserts. A value above zero makes Load retrieve and Save
    ''' update. A negative value skips retrieval on Load but still makes Save update.
    ''' </summary>
    Public Property OTID() As Long
        Get
            Return wl_OTID
        End Get
        Set(ByVal Value As Long)
            wl_OTID = Value
        End Set
    End Property


    Private wl_TmID As Long
    ''' <summary>
    ''' usrcID of the chosen reason; wp_Retrieve selects it in the combo.
    ''' </summary>
    Public Property OTReason() As Long
        Get
            Return wl_OTReason
        End Get
        Set(ByVal Value As Long)
            wl_OTReason = Value
        End Set
    End Property
    Private wl_OTReason As Long

    Public Property Description() As String
        Get
            Return ws_Description
        End Get
        Set(ByVal Value As String)
            ws_Description = Value
        End Set
    End Property
    Private ws_Description As String

    ''' <summary>
    ''' Only fills txtHrsSpent for an existing row; saving reads the text box, not this property,
    ''' and does not write back here.
    ''' </summary>
    Public Property HrsSpent() As Double
        Get
            Return wd_HrsSpent
        End Get
        Set(ByVal Value As Double)
            wd_HrsSpent = Value
        End Set
    End Property
    Private wd_HrsSpent As Double

    Public Property TotalHrsSpent() As Double
        Get
            Return wd_TotHrsSpent
        End Get
        Set(ByVal Value As Double)
            wd_TotHrsSpent = Value
        End Set
    End Property
    Private wd_TotHrsSpent As Double


    ''' <summary>
    ''' Upper limit for hours spent in wf_Isvalid and shown on the label; if the caller leaves it at
    ''' 0, any positive hours fail validation.
    ''' </summary>
    Public Property OTHrs() As Double
        Get
            Return wd_OtHrs
        End Get
        Set(ByVal Value As Double)
            wd_OtHrs = Value
        End Set
    End Property


    Private wd_OtHrs As Double

    ''' <summary>
    ''' Set by the catch blocks of wp_Add and wp_Edit so btnSave_Click can keep the form open after
    ''' a failed write.
    ''' </summary>
    Private wb_SaveFailed As Boolean

#Region "Functions"
    ''' <summary>
    ''' Runs every check rather than stopping at the first, so each bad control gets its own error
    ''' icon; focus ends on the last failing control.
    ''' </summary>
    Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try

            wf_Isvalid = True

            ' SelectedValue is Nothing while SelectedIndex is -1, which is how wp_FillcboRsn
            ' leaves the combo.
            If cboOTReason.SelectedValue = Nothing Then
                wf_Isvalid = False
                epOTReason.SetError(cboOTReason, "Please select OT Reason")
                cboOTReason.Focus()
            Else
                epOTReason.SetError(cboOTReason, "")
            End If

            If Not IsNumeric(txtHrsSpent.Text) Then
                wf_Isvalid = False
                epOTReason.SetError(txtHrsSpent, "Please enter the hrs spent")
                txtHrsSpent.Focus()
            Else
                epOTReason.SetError(txtHrsSpent, "")

                ' The trimmed text is converted to Double for the comparison: with OTHrs 2.5, "3"
                ' fails and "2.5" passes.
                If Trim(txtHrsSpent.Text) > wd_OtHrs Then
                    wf_Isvalid = False
                    epOTReason.SetError(txtHrsSpent, "Spent hrs cannot be greater than OT hrs")
                    txtHrsSpent.Focus()
                Else
                    epOTReason.SetError(txtHrsSpent, "")
                End If
            End If

            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Sub wp_Add() Implements IMaster.wp_Add
        Try
            Dim ll_OTReason As Long
            Dim ls_Desc As String
            Dim ld_HrsSpent As Double

            ' Assigning Nothing to a Long gives 0; validation normally ensures a reason is
            ' selected first.
            If cboOTReason.SelectedValue = Nothing Then
                ll_OTReason = Nothing
            Else
                ll_OTReason = cboOTReason.SelectedValue
            End If

            If Trim(txtDescription.Text) = "" Then
                ls_Desc = ""
            Else
                ' Doubling single quotes keeps the text inside the SQL string literal, e.g. O'Neil
                ' becomes O''Neil.
                ls_Desc = Trim(txtDescription.Text.Replace("'", "''"))
            End If

            If Trim(txtHrsSpent.Text) = "" Then
                ld_HrsSpent = 0
            Else
                ' CDbl parses with the current culture and the result is rounded to two places,
                ' e.g. 1.237 becomes 1.24.
                ld_HrsSpent = Math.Round(CDbl(txtHrsSpent.Text), 2)
            End If

            ' InvariantCulture makes the hours use a dot as the decimal separator in the SQL,
            ' whatever the user's locale.
            Dim ls_SQL As String = "INSERT INTO OTReasonTimesheet(tmID,ortReason_usrcID,ortDescription,ortHours) VALUES(" & wl_TmID & "," & ll_OTReason & ",'" & ls_Desc & "'," & ld_HrsSpent.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

            clsDataStore.Access.InsertStatement(ls_SQL)
        Catch ex As Exception
            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub

    Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim ll_OTReason As Long
            Dim ls_Desc As String
            Dim ld_HrsSpent As Double

            If cboOTReason.SelectedValue = Nothing Then
                ll_OTReason = Nothing
            Else
                ll_OTReason = cboOTReason.SelectedValue
            End If

            If Trim(txtDescription.Text) = "" Then
                ls_Desc = ""
            Else
                ls_Desc = Trim(txtDescription.Text.Replace("'", "''"))
            End If

            If Trim(txtHrsSpent.Text) = "" Then
                ld_HrsSpent = 0
            Else
                ld_HrsSpent = Math.Round(CDbl(txtHrsSpent.Text), 2)
            End If

            ' Matches the row by ortID and changes reason, description and hours only.
            Dim ls_SQL As String = "UPDATE OTReasonTimesheet SET ortReason_usrcID = " & ll_OTReason & ", ortDescription = '" & ls_Desc & "', ortHours = " & ld_HrsSpent.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE ortID = " & wl_OTID

            clsDataStore.Access.UpdateStatement(ls_SQL)
        Catch ex As Exception
            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    ''' <summary>
    ''' Selecting by value works only once the combo is bound, so Load calls wp_FillcboRsn before
    ''' this.
    ''' </summary>
    Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try
            cboOTReason.SelectedValue = wl_OTReason
            txtDescription.Text = ws_Description
            txtHrsSpent.Text = wd_HrsSpent
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    Private Sub frmOTReason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Binding must come first, because wp_Retrieve selects the stored reason by value in
            ' this list.
            wp_FillcboRsn()
            lblOtHrs.Text = "OT Hrs : " & wd_OtHrs
            If wl_OTID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                ' Reset before dispatch so an earlier failed attempt does not stop this save from
                ' closing the form.
                wb_SaveFailed = False
                If wl_OTID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                If Not wb_SaveFailed Then
                    Me.Close()
                End If
            End If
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

    Private Sub btnParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParameter.Click
        Try
            ' After confirmation this form closes, then the single parameter form kept in
            ' ObjectForm is either created as an MDI child of ow_Main or brought to focus if it
            ' already exists.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.objfrmParameter) Then
                    ObjectForm.objfrmParameter = New TimeTracker.frmParameter
                    ObjectForm.objfrmParameter.MdiParent = ow_Main
                    ObjectForm.objfrmParameter.Show()
                Else
                    ObjectForm.objfrmParameter.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefRsnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefRsnList.Click
        Try
            ' Rebinding clears the selection, so the user has to pick a reason again after a
            ' refresh.
            wp_FillcboRsn()
            cboOTReason.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Combo"   ' Click refresh will refresh the cbo 
    Private Sub wp_FillcboRsn()
        Try
            Dim ds As DataTable
            Dim ls_SQL As String

            ' Only child rows whose usrpID is 5 are offered as reasons.
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & 5

            ds = clsDataStore.Access.FillStatement(ls_SQL)
            cboOTReason.DataSource = ds
            cboOTReason.DisplayMember = "usrcName"
            cboOTReason.ValueMember = "usrcID"
            ' Clearing the selection means no reason is preselected, so wf_Isvalid forces the user
            ' to pick one.
            If cboOTReason.Items.Count > 0 Then
                cboOTReason.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region
End Class
