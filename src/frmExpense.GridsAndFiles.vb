' Builds the four in-memory tables behind the expense form's grids: detail lines, links,
' attachments and FTP entries. Each table has an auto-incrementing local key and an IsDeleted
' flag, so removing a row only flags it and the grid views hide it. Deleting a detail line re-sums
' the visible amounts into a rounded total label. Links, and attachments not yet stored, open from
' their client paths. Stored attachments are read from the folder
' DMSPath\TimeTracker_DMS\Expense\<wl_ExpID>, which wp_DMS copies files into and wp_DeleteDMS
' removes them from, so wl_ExpID must hold the right expense before any of these run.
Imports System.IO

Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form
    Implements IMaster


#Region " DataTable Declaration "

    ''' <summary>
    ''' Must run before the fill, total and delete methods, because they all use the tables created
    ''' here. Each call builds fresh tables, so rows from an earlier call are dropped. The *StaticID
    ''' keys exist only in memory. The exdID, lexID, aexID and fexID columns default to 0, which
    ''' wp_ViewAttFile reads as a row not yet stored.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_ExpDetail = New DataTable
            odt_ExpDetail.Columns.Add.ColumnName = "ExDStaticID"
            odt_ExpDetail.Columns("ExDStaticID").DataType = Type.GetType("System.Int64")
            ' The primary key is what lets wp_DelExpDet find a row with Rows.Find. With seed 1 and
            ' the default step of 1, added rows get keys 1, 2, 3 and so on.
            odt_ExpDetail.PrimaryKey = New DataColumn() {odt_ExpDetail.Columns("ExDStaticID")}
            odt_ExpDetail.Columns("ExDStaticID").AutoIncrement = True
            odt_ExpDetail.Columns("ExDStaticID").AutoIncrementSeed = 1

            odt_ExpDetail.Columns.Add.ColumnName = "exdID"
            odt_ExpDetail.Columns("exdID").DataType = Type.GetType("System.Int64")
            odt_ExpDetail.Columns("exdID").DefaultValue = 0

            odt_ExpDetail.Columns.Add.ColumnName = "expID"
            odt_ExpDetail.Columns("expID").DataType = Type.GetType("System.Int64")
            odt_ExpDetail.Columns("expID").DefaultValue = 0

            odt_ExpDetail.Columns.Add.ColumnName = "exdType_usrcID"
            odt_ExpDetail.Columns("exdType_usrcID").DataType = Type.GetType("System.Int64")
            odt_ExpDetail.Columns("exdType_usrcID").DefaultValue = 0

            odt_ExpDetail.Columns.Add.ColumnName = "ExpName"
            odt_ExpDetail.Columns("ExpName").DataType = Type.GetType("System.String")
            odt_ExpDetail.Columns("ExpName").DefaultValue = ""

            odt_ExpDetail.Columns.Add.ColumnName = "exdAmount"
            odt_ExpDetail.Columns("exdAmount").DataType = Type.GetType("System.Double")
            odt_ExpDetail.Columns("exdAmount").DefaultValue = 0

            odt_ExpDetail.Columns.Add.ColumnName = "exdDescription"
            odt_ExpDetail.Columns("exdDescription").DataType = Type.GetType("System.String")
            odt_ExpDetail.Columns("exdDescription").DefaultValue = ""

            odt_ExpDetail.Columns.Add.ColumnName = "IsDeleted"
            odt_ExpDetail.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            odt_ExpDetail.Columns("IsDeleted").DefaultValue = False
            ' Each table is bound to its grid as soon as its columns exist, so the grid's columns
            ' follow this schema.
            Call wp_FillGridExpDetail()

            odt_ExpLink = New DataTable
            odt_ExpLink.Columns.Add.ColumnName = "ExLnkStaticID"
            odt_ExpLink.Columns("ExLnkStaticID").DataType = Type.GetType("System.Int64")
            odt_ExpLink.PrimaryKey = New DataColumn() {odt_ExpLink.Columns("ExLnkStaticID")}
            odt_ExpLink.Columns("ExLnkStaticID").AutoIncrement = True
            odt_ExpLink.Columns("ExLnkStaticID").AutoIncrementSeed = 1

            odt_ExpLink.Columns.Add.ColumnName = "lexID"
            odt_ExpLink.Columns("lexID").DataType = Type.GetType("System.Int64")
            odt_ExpLink.Columns("lexID").DefaultValue = 0

            odt_ExpLink.Columns.Add.ColumnName = "expID"
            odt_ExpLink.Columns("expID").DataType = Type.GetType("System.Int64")
            odt_ExpLink.Columns("expID").DefaultValue = 0

            odt_ExpLink.Columns.Add.ColumnName = "lexFilePath"
            odt_ExpLink.Columns("lexFilePath").DataType = Type.GetType("System.String")
            odt_ExpLink.Columns("lexFilePath").DefaultValue = ""

            odt_ExpLink.Columns.Add.ColumnName = "lexFileName"
            odt_ExpLink.Columns("lexFileName").DataType = Type.GetType("System.String")
            odt_ExpLink.Columns("lexFileName").DefaultValue = ""

            odt_ExpLink.Columns.Add.ColumnName = "lexNotes"
            odt_ExpLink.Columns("lexNotes").DataType = Type.GetType("System.String")
            odt_ExpLink.Columns("lexNotes").DefaultValue = ""

            odt_ExpLink.Columns.Add.ColumnName = "IsDeleted"
            odt_ExpLink.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            odt_ExpLink.Columns("IsDeleted").DefaultValue = False

            ' Binds the link table with the same deleted-row filter as the other grids.
            wp_FillGridLink()

            odt_ExpAttmnt = New DataTable
            odt_ExpAttmnt.Columns.Add.ColumnName = "ExAttStaticID"
            odt_ExpAttmnt.Columns("ExAttStaticID").DataType = Type.GetType("System.Int64")
            odt_ExpAttmnt.PrimaryKey = New DataColumn() {odt_ExpAttmnt.Columns("ExAttStaticID")}
            odt_ExpAttmnt.Columns("ExAttStaticID").AutoIncrement = True
            odt_ExpAttmnt.Columns("ExAttStaticID").AutoIncrementSeed = 1

            odt_ExpAttmnt.Columns.Add.ColumnName = "aexID"
            odt_ExpAttmnt.Columns("aexID").DataType = Type.GetType("System.Int64")
            odt_ExpAttmnt.Columns("aexID").DefaultValue = 0

            odt_ExpAttmnt.Columns.Add.ColumnName = "expID"
            odt_ExpAttmnt.Columns("expID").DataType = Type.GetType("System.Int64")
            odt_ExpAttmnt.Columns("expID").DefaultValue = 0

            odt_ExpAttmnt.Columns.Add.ColumnName = "aexFilePath"
            odt_ExpAttmnt.Columns("aexFilePath").DataType = Type.GetType("System.String")
            odt_ExpAttmnt.Columns("aexFilePath").DefaultValue = ""

            odt_ExpAttmnt.Columns.Add.ColumnName = "aexFileName"
            odt_ExpAttmnt.Columns("aexFileName").DataType = Type.GetType("System.String")
            odt_ExpAttmnt.Columns("aexFileName").DefaultValue = ""

            odt_ExpAttmnt.Columns.Add.ColumnName = "aexNotes"
            odt_ExpAttmnt.Columns("aexNotes").DataType = Type.GetType("System.String")
            odt_ExpAttmnt.Columns("aexNotes").DefaultValue = ""

            odt_ExpAttmnt.Columns.Add.ColumnName = "IsDeleted"
            odt_ExpAttmnt.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            odt_ExpAttmnt.Columns("IsDeleted").DefaultValue = False
            ' Binds the attachment table. Its columns match the link table apart from the column
            ' prefix.
            Call wp_FillGridAttmnt()

            'FTP
            odt_FTP = New DataTable
            odt_FTP.Columns.Add.ColumnName = "ExFTPStaticID"
            odt_FTP.Columns("ExFTPStaticID").DataType = Type.GetType("System.Int64")
            odt_FTP.PrimaryKey = New DataColumn() {odt_FTP.Columns("ExFTPStaticID")}
            odt_FTP.Columns("ExFTPStaticID").AutoIncrement = True
            odt_FTP.Columns("ExFTPStaticID").AutoIncrementSeed = 1

            odt_FTP.Columns.Add.ColumnName = "fexID"
            odt_FTP.Columns("fexID").DataType = Type.GetType("System.Int64")
            odt_FTP.Columns("fexID").DefaultValue = 0

            odt_FTP.Columns.Add.ColumnName = "expID"
            odt_FTP.Columns("expID").DataType = Type.GetType("System.Int64")
            odt_FTP.Columns("expID").DefaultValue = 0

            odt_FTP.Columns.Add.ColumnName = "fexFilePath"
            odt_FTP.Columns("fexFilePath").DataType = Type.GetType("System.String")
            odt_FTP.Columns("fexFilePath").DefaultValue = ""

            odt_FTP.Columns.Add.ColumnName = "fexFileName"
            odt_FTP.Columns("fexFileName").DataType = Type.GetType("System.String")
            odt_FTP.Columns("fexFileName").DefaultValue = ""

            odt_FTP.Columns.Add.ColumnName = "fexNotes"
            odt_FTP.Columns("fexNotes").DataType = Type.GetType("System.String")
            odt_FTP.Columns("fexNotes").DefaultValue = ""

            ' The FTP table is the only one here with a size column. It is a Double that defaults
            ' to 0.
            odt_FTP.Columns.Add.ColumnName = "fexFilesize"
            odt_FTP.Columns("fexFilesize").DataType = Type.GetType("System.Double")
            odt_FTP.Columns("fexFilesize").DefaultValue = 0

            odt_FTP.Columns.Add.ColumnName = "IsDeleted"
            odt_FTP.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            odt_FTP.Columns("IsDeleted").DefaultValue = False
            Call wp_FillGridFTP()

        Catch ex As Exception
            ' An exception stops the rest of the build. Any table after the failing step is never
            ' created or bound.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Fill Grid "

    ''' <summary>
    ''' A DataGridView bound to a DataTable shows the table's DefaultView. The filter therefore
    ''' hides flagged rows in the grid while keeping them in the table.
    ''' </summary>
    Private Sub wp_FillGridExpDetail()
        Try
            odt_ExpDetail.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdExpDetails.DataSource = odt_ExpDetail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter and binding as the detail grid, applied to the link table.
    ''' </summary>
    Private Sub wp_FillGridLink()
        Try
            odt_ExpLink.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdExpLink.DataSource = odt_ExpLink
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter and binding, applied to the attachment table.
    ''' </summary>
    Private Sub wp_FillGridAttmnt()
        Try
            odt_ExpAttmnt.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdExpAttchment.DataSource = odt_ExpAttmnt
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter and binding, applied to the FTP table.
    ''' </summary>
    Private Sub wp_FillGridFTP()
        Try
            odt_FTP.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdFTP.DataSource = odt_FTP
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Calculate Total Expense "

    ''' <summary>
    ''' Walks every detail row, including rows hidden by the grid filter, and adds exdAmount only
    ''' where IsDeleted is false. Example: amounts 12.3456 and 7.1 with none deleted sum to 19.4456.
    ''' That rounds to 19.45, which is stored in wd_TotAmt and shown as "Total Amount : 19.45".
    ''' </summary>
    Private Sub wp_CalTotalAmount()
        Dim ld_TotAmount As Double
        Dim drEach As DataRow
        Try
            For Each drEach In odt_ExpDetail.Rows
                ' The Boolean column is compared with the string "False", so this relies on VB
                ' converting between the two.
                If drEach.Item("IsDeleted") = "False" Then
                    ld_TotAmount += drEach.Item("exdAmount")
                End If
            Next

            ' Rounds only the final sum, not each amount. Anything else reading wd_TotAmt sees the
            ' same two-decimal value as the label.
            wd_TotAmt = Math.Round(ld_TotAmount, 2)
            lblTotalAmount.Text = "Total Amount : " & wd_TotAmt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            drEach = Nothing
        End Try
    End Sub

#End Region

#Region " Delete In Datarow "

    ''' <summary>
    ''' Flags the grid's current row as deleted instead of removing it, so the row stays in the
    ''' table for later processing. The grid's filter then hides it, and the total is recomputed. An
    ''' empty grid gets a warning and nothing changes.
    ''' </summary>
    Private Sub wp_DelExpDet()
        Dim ll_ExDetStcID As Long
        Try
            If grdExpDetails.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            ' Uses the row's local key, not the table position, because the filtered grid's row
            ' order need not match the table's row order.
            ll_ExDetStcID = grdExpDetails.CurrentRow.Cells("ExDStaticID").Value
            odt_ExpDetail.Rows.Find(ll_ExDetStcID).Item("IsDeleted") = True
            Call wp_CalTotalAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ll_ExDetStcID = 0
        End Try
    End Sub

#End Region

#Region " Fill Grid "

    ''' <summary>
    ''' Loads LinkExpense rows for the current wl_ExpID and binds the query result straight to
    ''' grdExpLink. After this the grid no longer shows odt_ExpLink or its IsDeleted filter.
    ''' </summary>
    Private Sub wp_FillGridExpLnk()
        Dim ls_sql As String
        Try
            ls_sql = "SELECT lexID,expID,lexFilePath,lexFileName,lexNotes  FROM LinkExpense WHERE expID = " & wl_ExpID
            grdExpLink.DataSource = clsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

#End Region

#Region " Link - View "

    ''' <summary>
    ''' Opens the current link row's lexFilePath with the file's associated application through
    ''' Process.Start. A path that no longer exists gets a notice instead. An empty grid gets a
    ''' warning.
    ''' </summary>
    Private Sub wp_ViewLinkFile()
        Dim ls_LJobFilePath As String
        Try
            If grdExpLink.RowCount = 0 Then
                MsgBox("Please select file to view.", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            If grdExpLink.RowCount > 0 Then
                ls_LJobFilePath = grdExpLink.CurrentRow.Cells("lexFilePath").Value

                If IO.File.Exists(ls_LJobFilePath) Then
                    System.Diagnostics.Process.Start(ls_LJobFilePath)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Attachment - View "

    ''' <summary>
    ''' Checks DMSEnable and DMSPath before anything else. If DMS is off or its folder is missing,
    ''' the method stops with a message even for rows whose files would open from a client path.
    ''' </summary>
    Private Sub wp_ViewAttFile()
        Dim ls_filepath As String = ""
        Dim ls_IsFileExists As String
        ' Per-expense temp folder used to hold viewable copies of stored attachments.
        Dim ls_TempFolder As String = gs_TempDMSFolder & "\" & wl_ExpID
        Try
            If grdExpAttchment.RowCount = 0 Then
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "TimeTracker")
            Else
                If DMSEnable = True Then
                    ls_filepath = DMSPath
                End If
                If Directory.Exists(ls_filepath) = False Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
                ' Covers an unsaved expense (wl_ExpID is 0) or an attachment row with aexID 0.
                ' Such files have not been copied into DMS yet, so they open from the path the
                ' user picked.
                If wl_ExpID = 0 Or grdExpAttchment.CurrentRow.Cells("aexID").Value = 0 Then
                    ls_IsFileExists = grdExpAttchment.CurrentRow.Cells("aexFilePath").Value
                    If IO.File.Exists(ls_IsFileExists) Then
                        System.Diagnostics.Process.Start(ls_IsFileExists)
                    Else
                        MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                    End If
                Else
                    ' A stored attachment is opened from a temp copy, not from the DMS file
                    ' itself. Example: expense 42 with file a.pdf copies
                    ' DMSPath\TimeTracker_DMS\Expense\42\a.pdf to gs_TempDMSFolder\42\a.pdf and
                    ' opens that copy.
                    If wl_ExpID > 0 Then
                        ls_IsFileExists = DMSPath & "\TimeTracker_DMS\Expense\" & wl_ExpID & "\" & grdExpAttchment.CurrentRow.Cells("aexFileName").Value
                        If Not Directory.Exists(ls_TempFolder) Then
                            Directory.CreateDirectory(ls_TempFolder)
                        End If
                        ' If a temp copy with the same name already exists, it is opened as is and
                        ' not recopied. A newer DMS file with that name is then not shown.
                        If System.IO.File.Exists(ls_TempFolder & "\" & grdExpAttchment.CurrentRow.Cells("aexFileName").Value) Then
                            Process.Start(ls_TempFolder & "\" & grdExpAttchment.CurrentRow.Cells("aexFileName").Value)
                        Else
                            ' File.Copy without overwrite raises an exception if the target
                            ' exists. The check above keeps this branch for a missing copy.
                            System.IO.File.Copy(ls_IsFileExists, ls_TempFolder & "\" & grdExpAttchment.CurrentRow.Cells("aexFileName").Value)
                            Process.Start(ls_TempFolder & "\" & grdExpAttchment.CurrentRow.Cells("aexFileName").Value)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " DMS "

    ''' <summary>
    ''' Ensures the current expense's DMS folder exists, then copies the selected file into it.
    ''' ws_FileFrom and ws_FileName must be set before this call, because the copy step reads those
    ''' fields and not parameters.
    ''' </summary>
    Private Sub wp_DMS()
        Dim ls_ParentPath As String
        Try
            ls_ParentPath = BasCommon.DMSPath
            ' The folder is named by wl_ExpID. With an ID of 0 the file goes into a shared "0"
            ' folder, so this should run only once the expense ID is known.
            ls_ParentPath = ls_ParentPath & "\TimeTracker_DMS\Expense\" & wl_ExpID
            If wp_CheckDirectory(ls_ParentPath) = False Then
                wp_CreateDirectory(ls_ParentPath)
            End If
            'Copy file from client system to DMS.
            If Not ls_ParentPath = "" Then
                wp_CopyFlieClientToServer(ls_ParentPath)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the folder exists and False otherwise. wp_DMS uses the result to decide
    ''' whether to call wp_CreateDirectory.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If Not Directory.Exists(FilePath) Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Copies ws_FileFrom into the given folder under ws_FileName. Because overwrite is not
    ''' allowed, a file already present with that name causes an exception. That exception is shown
    ''' as a message, and the existing file stays unchanged.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)
        Try
            System.IO.File.Copy(ws_FileFrom, FilePath & "\" & ws_FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Delete in DMS "

    ''' <summary>
    ''' Removes the named file from the current expense's DMS folder and silently skips the step if
    ''' the file is absent. Only the DMS file is deleted; a copy already placed under
    ''' gs_TempDMSFolder by wp_ViewAttFile stays.
    ''' </summary>
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Dim ls_FullFilePath, ls_ParentPath As String
        Try
            ls_ParentPath = BasCommon.DMSPath

            ' Builds the same path layout that wp_DMS writes to and wp_ViewAttFile reads from. All
            ' three must agree on this layout.
            ls_FullFilePath = ls_ParentPath & "\TimeTracker_DMS\Expense\" & wl_ExpID & "\" & FileName
            If (System.IO.File.Exists(ls_FullFilePath)) Then
                System.IO.File.Delete(ls_FullFilePath)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
