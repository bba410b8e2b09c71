''' <summary>
''' Edits one holiday entry (date, name and notes) inside a DataTable that the caller passes in. It
''' either appends a new row or updates the row whose key matches StaticID. The caller sets
''' odt_HolidayList, StaticID and IsEdit before the form loads, and a positive StaticID makes Load
''' copy that row into the controls. Save runs wf_Isvalid, which requires a name and rejects a date
''' used by another row, then calls wp_Add or wp_Edit. Each of these writes to the shared table and
''' closes the form, so the caller reads the result from that table.
''' </summary>
Public Class frmHolidayList
    Implements ITransaction

    Private odt_HldList As DataTable
    ''' <summary>
    ''' Key of the row being edited. Zero means a new holiday, and any positive value makes Load
    ''' retrieve that row.
    ''' </summary>
    Private wl_hllID As Long
    Private wb_IsEdit As Boolean

    Public Property StaticID() As Long
        Get
            Return wl_hllID
        End Get
        Set(ByVal Value As Long)
            wl_hllID = Value
        End Set
    End Property

    ''' <summary>
    ''' Rows.Find is called on this table with a Long key, so the table needs a primary key on that
    ''' column.
    ''' </summary>
    Public Property odt_HolidayList() As DataTable
        Get
            Return odt_HldList
        End Get
        Set(ByVal Value As DataTable)
            odt_HldList = Value
        End Set
    End Property
    Public Property IsEdit() As Boolean
        Get
            Return wb_IsEdit
        End Get
        Set(ByVal Value As Boolean)
            wb_IsEdit = Value
        End Set
    End Property

    ''' <summary>
    ''' Both checks always run, so the name and date error icons are each refreshed. Any exception
    ''' counts as invalid.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            Dim odr_Row As DataRow
            Dim odr_EditRow As DataRow = Nothing
            wf_Isvalid = True
            If wb_IsEdit = True Then
                ' If no row has this key, odr_EditRow stays Nothing and the date check skips no
                ' row.
                odr_EditRow = odt_HolidayList.Rows.Find(wl_hllID)
            End If

            If Trim(txtHLName.Text) = "" Then
                wf_Isvalid = False
                epHolidayList.SetError(txtHLName, "Please enter the Name")
                txtHLName.Focus()
            Else
                epHolidayList.SetError(txtHLName, "")
            End If

            For Each odr_Row In odt_HolidayList.Rows
                ' When IsEdit is True, the duplicate-date check skips the row being edited. A row
                ' on the same date stops the loop and leaves the error set; rows on other dates clear it.
                If odr_Row("hllDate") = dtpHolidayDate.Value.Date And Not odr_Row Is odr_EditRow Then
                    wf_Isvalid = False
                    epHolidayList.SetError(dtpHolidayDate, "Holiday already added of this date")
                    Exit For
                Else
                    epHolidayList.SetError(dtpHolidayDate, "")
                End If
            Next
            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Stores only the date part of the picker value and trims the text fields. The form closes
    ''' only after the row is added. On an exception it stays open with the entered values.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow
        odr_Row = odt_HolidayList.NewRow
        Try
            odr_Row("hllDate") = dtpHolidayDate.Value.Date
            odr_Row("hllName") = Trim(txtHLName.Text)
            odr_Row("hllNotes") = Trim(txtDescription.Text)
            odt_HolidayList.Rows.Add(odr_Row)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    ''' <summary>
    ''' Rewrites the matching row in place. If the lookup fails, the exception is reported and the
    ''' form stays open.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ll_index As Long
        Dim odr_Row As DataRow
        odr_Row = odt_HolidayList.Rows.Find(wl_hllID)

        Try
            ll_index = odt_HolidayList.Rows.IndexOf(odr_Row)
            With odt_HolidayList
                .Rows(ll_index)("hllDate") = dtpHolidayDate.Value.Date
                .Rows(ll_index)("hllName") = Trim(txtHLName.Text)
                .Rows(ll_index)("hllNotes") = Trim(txtDescription.Text)
            End With
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ll_index = 0
            odr_Row = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    ''' <summary>
    ''' Find runs before the Try, so a failed lookup surfaces in the Load handler's catch instead of
    ''' here.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Row As DataRow
        odr_Row = odt_HolidayList.Rows.Find(wl_hllID)
        Try
            ' A DBNull date shows today, and a DBNull name or note shows as empty text.
            dtpHolidayDate.Value = IIf(IsDBNull(odr_Row("hllDate")), Today(), odr_Row("hllDate"))
            txtHLName.Text = IIf(IsDBNull(odr_Row("hllName")), "", odr_Row("hllName"))
            txtDescription.Text = IIf(IsDBNull(odr_Row("hllNotes")), "", odr_Row("hllNotes"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

    Private Sub frmHolidayList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A zero or negative ID leaves the controls at their designer defaults for a new
            ' entry.
            If wl_hllID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() = True Then
                ' StaticID decides between add and edit, while IsEdit only makes the date check
                ' skip the edited row, so the caller sets both to match.
                If wl_hllID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closes without validating or writing, so the table keeps whatever was last saved.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
