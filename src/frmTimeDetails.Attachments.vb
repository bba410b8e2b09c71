' Keeps a time entry's file links, attachments and FTP files in three in-memory DataTables, binds
' each to its grid with soft-deleted rows hidden, and loads saved rows for the entry identified by
' wl_TmdID. Rows are never removed from these tables: deleting sets IsDeleted, and a server ID of
' 0 marks a row not yet saved. wp_Datatable must run before the load and styling methods, because
' they fill the tables it builds and address columns by the position it gives them. Attachments
' open from their local path while unsaved and from a temp copy of the DMS file once saved. wp_DMS
' copies new attachments into the entry's DMS folder.
Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Returns True when some non-deleted row of odt_Temp starts inside another non-deleted row's
    ''' range, or has exactly the same start and end as it. The result is left at False when nothing
    ''' overlaps or an exception is shown. On a hit, the offending row is also marked IsDeleted.
    ''' </summary>
    Private Function wf_CheckDuplicateTime() As Boolean

        Dim ldr_Row As DataRow
        ' Only rows not yet soft-deleted take part. Rows with a null FromTime are skipped inside
        ' the loop.
        Dim ldr_Rows() As DataRow = odt_Temp.Select("IsDeleted=False")
        ' One view over the same table is reused, with its RowFilter replaced for each row tested.
        Dim ldv_NewVew As New DataView(odt_Temp)

        Try
            For Each ldr_Row In ldr_Rows

                If Not IsDBNull(ldr_Row("FromTime")) Then

                    ' Finds other rows (TshStaticID differs) where this row's start lies in
                    ' [FromTime, ToTime), or where start and end both match. Only the start is
                    ' tested against the other range. Example: row A 09:00-10:00 and row B
                    ' 09:30-10:30. A's 09:00 is not >= 09:30, so A passes. B's 09:30 is >= 09:00
                    ' and < 10:00, so B is reported and marked deleted. Times enter the filter as
                    ' short-time text, and TshStaticID is concatenated unquoted.
                    ldv_NewVew.RowFilter = " (('" & FormatDateTime(CDate(ldr_Row("FromTime")), DateFormat.ShortTime) & "' >= FromTime AND '" & _
                        FormatDateTime(CDate(ldr_Row("FromTIme")), DateFormat.ShortTime) & "' < ToTime) " & _
                                       " OR ('" & FormatDateTime(CDate(ldr_Row("FromTime")), DateFormat.ShortTime) & "' = FromTime AND '" & _
                                FormatDateTime(CDate(ldr_Row("ToTime")), DateFormat.ShortTime) & "' = ToTime)) AND " & _
                                           ldr_Row("TshStaticID") & " <> TshStaticID and IsDeleted=False"

                    ' Only the first matching row is named in the message.
                    If ldv_NewVew.Count > 0 Then
                        MsgBox("Time " & Format(ldr_Row("FromTime"), "HH:mm") & "-" & Format(ldr_Row("ToTime"), "HH:mm") & " Overlaps With " & Format(ldv_NewVew(0)("FromTime"), "HH:mm") & "-" & Format(ldv_NewVew(0)("ToTime"), "HH:mm") & vbNewLine & "Please delete anyone time slot and " & vbNewLine & "Try again!", MsgBoxStyle.Critical, "TimeTracker")
                        wf_CheckDuplicateTime = True
                        ' The row that overlapped is soft-deleted here, so the grid filters hide
                        ' it. Exit For stops after the first conflict, so at most one row is
                        ' marked per call.
                        ldr_Row("IsDeleted") = True
                        Exit For
                    End If
                End If
            Next ldr_Row
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ldr_Rows = Nothing
            ldr_Row = Nothing
            ldv_NewVew = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds the link, attachment and FTP tables with matching layouts: an auto-increment local
    ''' primary key starting at 1, the server ID and tmdID defaulting to 0, path, name and notes
    ''' defaulting to empty, and IsDeleted defaulting to False. Each table is bound to its grid
    ''' right after it is built. Column order here fixes the indexes used in wp_AddTblStyles.
    ''' </summary>
    Private Sub wp_Datatable()
        Try
            'task details Link
            odt_TskLink = New DataTable

            With odt_TskLink

                ' The local static ID is the key used by Rows.Find, for example in
                ' btnDelAtt_Click. Its auto-increment gives rows added in memory a key without a
                ' database value.
                .Columns.Add.ColumnName = "TskLnkStaticID"
                .Columns("TskLnkStaticID").DataType = GetType(System.Int64)
                .PrimaryKey = New System.Data.DataColumn() {.Columns("TskLnkStaticID")}
                .Columns("TskLnkStaticID").AutoIncrement = True
                .Columns("TskLnkStaticID").AutoIncrementSeed = 1


                ' A 0 here means the link has no database row yet. The same rule for atmdID is
                ' what wp_CopyFlieClientToServer uses to pick new attachments.
                .Columns.Add.ColumnName = "ltmdID"
                .Columns("ltmdID").DataType = GetType(System.Int64)
                .Columns("ltmdID").DefaultValue = 0

                .Columns.Add.ColumnName = "tmdID"
                .Columns("tmdID").DataType = GetType(Int64)
                .Columns("tmdID").DefaultValue = 0


                .Columns.Add.ColumnName = "ltmdFilePath"
                .Columns("ltmdFilePath").DataType = GetType(System.String)
                .Columns("ltmdFilePath").DefaultValue = ""

                .Columns.Add.ColumnName = "ltmdFileName"
                .Columns("ltmdFileName").DataType = GetType(System.String)
                .Columns("ltmdFileName").DefaultValue = ""


                .Columns.Add.ColumnName = "ltmdNotes"
                .Columns("ltmdNotes").DataType = GetType(System.String)
                .Columns("ltmdNotes").DefaultValue = ""

                .Columns.Add.ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = GetType(System.Boolean)
                .Columns("IsDeleted").DefaultValue = False
            End With
            ' Binding happens before the next table exists. An exception in a later block leaves
            ' the earlier grids bound and the later ones not.
            wp_FillTskLnk()

            'Task Details Attachment

            odt_TskAttachment = New DataTable
            With odt_TskAttachment

                .Columns.Add.ColumnName = "TskAttStaticID"
                .Columns("TskAttStaticID").DataType = GetType(System.Int64)
                .PrimaryKey = New System.Data.DataColumn() {.Columns("TskAttStaticID")}
                .Columns("TskAttStaticID").AutoIncrement = True
                .Columns("TskAttStaticID").AutoIncrementSeed = 1

                .Columns.Add.ColumnName = "atmdID"
                .Columns("atmdID").DataType = GetType(System.Int64)
                .Columns("atmdID").DefaultValue = 0

                .Columns.Add.ColumnName = "tmdID"
                .Columns("tmdID").DataType = GetType(Int64)
                .Columns("tmdID").DefaultValue = 0

                .Columns.Add.ColumnName = "atmdFilePath"
                .Columns("atmdFilePath").DataType = GetType(System.String)
                .Columns("atmdFilePath").DefaultValue = ""

                .Columns.Add.ColumnName = "atmdFileName"
                .Columns("atmdFileName").DataType = GetType(System.String)
                .Columns("atmdFileName").DefaultValue = ""


                .Columns.Add.ColumnName = "atmdNotes"
                .Columns("atmdNotes").DataType = GetType(System.String)
                .Columns("atmdNotes").DefaultValue = ""

                .Columns.Add.ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = GetType(System.Boolean)
                .Columns("IsDeleted").DefaultValue = False
            End With
            wp_FillTskAtt()
            'Task Details FTP

            odt_FTP = New DataTable
            ' Same layout as the other two tables, plus ftmdFilesize, which shifts IsDeleted to
            ' index 7.
            With odt_FTP

                .Columns.Add.ColumnName = "TskFtpStaticID"
                .Columns("TskFtpStaticID").DataType = GetType(System.Int64)
                .PrimaryKey = New System.Data.DataColumn() {.Columns("TskFtpStaticID")}
                .Columns("TskFtpStaticID").AutoIncrement = True
                .Columns("TskFtpStaticID").AutoIncrementSeed = 1

                .Columns.Add.ColumnName = "ftmdID"
                .Columns("ftmdID").DataType = GetType(System.Int64)
                .Columns("ftmdID").DefaultValue = 0

                .Columns.Add.ColumnName = "tmdID"
                .Columns("tmdID").DataType = GetType(Int64)
                .Columns("tmdID").DefaultValue = 0

                .Columns.Add.ColumnName = "ftmdFilePath"
                .Columns("ftmdFilePath").DataType = GetType(System.String)
                .Columns("ftmdFilePath").DefaultValue = ""

                .Columns.Add.ColumnName = "ftmdFileName"
                .Columns("ftmdFileName").DataType = GetType(System.String)
                .Columns("ftmdFileName").DefaultValue = ""


                .Columns.Add.ColumnName = "ftmdNotes"
                .Columns("ftmdNotes").DataType = GetType(System.String)
                .Columns("ftmdNotes").DefaultValue = ""

                ' Double with default 0, so rows added without a size still hold a number.
                .Columns.Add.ColumnName = "ftmdFilesize"
                .Columns("ftmdFilesize").DataType = GetType(System.Double)
                .Columns("ftmdFilesize").DefaultValue = 0

                .Columns.Add.ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = GetType(System.Boolean)
                .Columns("IsDeleted").DefaultValue = False
            End With
            wp_FillTskFTP()

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Setting the DefaultView filter before binding means the grid, which shows a DataTable
    ''' through its DefaultView, never lists rows whose IsDeleted is True. A soft delete therefore
    ''' makes a row vanish from the grid without removing it from the table.
    ''' </summary>
    Private Sub wp_FillTskLnk()
        Try

            odt_TskLink.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdTaskLink.DataSource = odt_TskLink

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillTskAtt()
        Try
            odt_TskAttachment.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdTskAtt.DataSource = odt_TskAttachment
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillTskFTP()
        Try
            odt_FTP.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdFTP.DataSource = odt_FTP
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Styles the three grids by column position, so it must run after binding has created the
    ''' columns and relies on the column order from wp_Datatable.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try

            ' Link grid: IDs (0-2) and IsDeleted (6) are hidden, leaving path, name and notes
            ' visible and read-only.
            With grdTaskLink

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "File Path"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "File Name"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes "
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).Visible = False

            End With

            ' Attachment grid hides the path (3) as well, so only file name and notes are shown.
            With grdTskAtt

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "File Name"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes "
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).Visible = False
            End With

            ' The FTP grid has eight columns. Index 6 is ftmdFilesize and 7 is IsDeleted, and both
            ' are hidden.
            With grdFTP

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "File Name"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes "
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).Visible = False
                .Columns(7).Visible = False


            End With


        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the current link row's file with the program Windows associates with it, after
    ''' checking that the path still exists.
    ''' </summary>
    Private Sub wp_ViewFile()
        Dim ls_FilePath As String
        Try

            If grdTaskLink.RowCount = 0 Then
                MsgBox(" Please select file to view.", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            ElseIf grdTaskLink.RowCount > 0 Then

                ' If the grid has rows but no current row, CurrentRow is Nothing and the resulting
                ' exception is shown by the Catch.
                ls_FilePath = grdTaskLink.CurrentRow.Cells("ltmdFilePath").Value
                If System.IO.File.Exists(ls_FilePath) Then
                    Process.Start(ls_FilePath)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                End If
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Loads the saved links for the current time entry into odt_TskLink. wl_TmdID is concatenated
    ''' into the SQL text.
    ''' </summary>
    Private Sub wp_FillLinkTaskWise()
        Try
            Dim ls_SQLQuery As String
            ' The select lists neither TskLnkStaticID nor IsDeleted, so those are left to the
            ' table's auto-increment and default.
            ls_SQLQuery = "SELECT ltmdID,tmdID,ltmdFilePath,ltmdFileName,ltmdNotes " & _
                            "FROM LinkTimesheetDetail " & _
                            "WHERE tmdID =  " & wl_TmdID

            clsDataStore.Access.FillStatement(ls_SQLQuery, odt_TskLink)
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the saved attachments for the current time entry into odt_TskAttachment.
    ''' </summary>
    Private Sub wp_FillAttTaskWise()

        Try
            Dim ls_SQLQuery As String
            ' atmdFilePath is not selected. Loaded rows keep the empty default path and a non-zero
            ' atmdID, so wp_ViewAttachment opens them through the DMS branch and
            ' wp_CopyFlieClientToServer skips them.
            ls_SQLQuery = "SELECT atmdID,tmdID,atmdFileName,atmdNotes " & _
                                    "FROM AttachmentTimesheetDetail " & _
                                    "WHERE tmdID = " & wl_TmdID

            clsDataStore.Access.FillStatement(ls_SQLQuery, odt_TskAttachment)
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    Private Sub wp_FillFTPTskWise()

        Try
            Dim ls_SQLQuery As String
            ' As with attachments, ftmdFilePath is not selected, but file size is.
            ls_SQLQuery = "SELECT ftmdID,tmdID,ftmdFileName,ftmdNotes,ftmdFilesize  " & _
                                    "FROM FtpTimesheetDetail " & _
                                    "WHERE tmdID = " & wl_TmdID

            clsDataStore.Access.FillStatement(ls_SQLQuery, odt_FTP)

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the selected attachment only when the grid has rows and wl_AttStcID is positive.
    ''' Otherwise the click does nothing, with no message.
    ''' </summary>
    Private Sub btnViewAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewAtt.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdTskAtt.RowCount > 0 Then
                If wl_AttStcID > 0 Then
                    wp_ViewAttachment()
                End If
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' The cursor is reset after the Try block, so it is restored even when an exception was
        ' shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the attachment dialog for a new entry (StaticID 0) and hands it odt_TskAttachment. It
    ''' does this only when the DMS folder can be reached.
    ''' </summary>
    Private Sub btnAddAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAtt.Click

        Me.Cursor = Cursors.WaitCursor
        Dim ls_DMSPath As String = ""

        Try

            ' With DMS disabled the path stays empty. Directory.Exists returns False for an empty
            ' string, so the message below is shown instead of the dialog.
            If BasCommon.DMSEnable Then
                ls_DMSPath = BasCommon.DMSPath
            End If

            If Not System.IO.Directory.Exists(ls_DMSPath) Then
                MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Exclamation, "TimeTracker")
            Else
                Dim lfrm_Attachment As New frmAttachmentTimesheetDetail
                lfrm_Attachment.StaticID = 0
                lfrm_Attachment.AttachmentDetail = odt_TskAttachment

                lfrm_Attachment.ShowDialog()
            End If

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Soft-deletes the current attachment row by its local static ID, so the grid filter hides it
    ''' and later saves can skip it.
    ''' </summary>
    Private Sub btnDelAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelAtt.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Or evaluates both sides. A zero wl_AttStcID is rejected even when the grid has rows.
            If wl_AttStcID = 0 Or grdTskAtt.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
            Else
                ' The key actually deleted comes from the grid's current row, not from the value
                ' tested above.
                wl_AttStcID = grdTskAtt.CurrentRow.Cells("TskAttStaticID").Value
                Dim StaticID As Long
                StaticID = wl_AttStcID

                ' Find returns Nothing when no row has this key. The property access then raises
                ' an exception, which the Catch reports.
                odt_TskAttachment.Rows.Find(StaticID).Item("IsDeleted") = True

                ' Clears the attachment's server ID so that wp_ViewAttachment no longer takes the
                ' DMS branch for it.
                wl_AtmdID = 0
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens an attachment in one of two ways. If the time entry or the attachment has no server ID
    ''' yet, it opens the local path stored in the row. Otherwise it copies the DMS file to a temp
    ''' folder and opens the copy.
    ''' </summary>
    Private Sub wp_ViewAttachment()
        Dim ls_DMSPath, ls_FilePath As String
        Try

            ' When the grid is empty but wl_AtmdID is non-zero, neither branch runs and nothing
            ' happens.
            If grdTskAtt.RowCount = 0 And wl_AtmdID = 0 Then
                MsgBox(" Please select file to view.", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            ElseIf grdTskAtt.RowCount > 0 Then

                ' An ID of 0 means the file has not been copied into the DMS yet, so it is opened
                ' where the user picked it.
                If wl_TmdID = 0 Or wl_AtmdID = 0 Then
                    ls_FilePath = grdTskAtt.CurrentRow.Cells("atmdFilePath").Value
                    If System.IO.File.Exists(ls_FilePath) Then
                        Process.Start(ls_FilePath)
                    Else
                        MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                    End If
                ElseIf wl_TmdID > 0 Then

                    ' This reads DMSPath whether or not DMS is enabled, unlike btnAddAtt_Click.
                    ls_DMSPath = BasCommon.DMSPath

                    If Not System.IO.Directory.Exists(ls_DMSPath) Then
                        MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "TimeTracker")
                        Exit Sub
                    Else
                        ' When wl_TmID is not positive, nothing is opened and no message is shown.
                        If wl_TmID > 0 Then

                            ' The layout matches the one wp_DMS writes. Example: DMSPath D:\Docs,
                            ' tmdID 42 and file a.pdf give D:\Docs\TimeTracker_DMS\Task\42\a.pdf,
                            ' which is copied to C:\Temp\TimeTracker_DMS\Task\a.pdf.
                            ls_FilePath = BasCommon.DMSPath & "\TimeTracker_DMS\Task\" & CStr(wl_TmdID) & "\" & grdTskAtt.CurrentRow.Cells("atmdFileName").Value

                            If Not System.IO.Directory.Exists("C:\Temp\TimeTracker_DMS\Task") Then
                                System.IO.Directory.CreateDirectory("C:\Temp\TimeTracker_DMS\Task")
                            End If

                            ' The temp folder is flat and shared by all time entries. A file
                            ' already there with the same name is first overwritten with the DMS
                            ' copy.
                            If System.IO.File.Exists("C:\Temp\TimeTracker_DMS\Task\" & grdTskAtt.CurrentRow.Cells("atmdFileName").Value) = True Then
                                System.IO.File.Copy(ls_FilePath, "C:\Temp\TimeTracker_DMS\Task\" & grdTskAtt.CurrentRow.Cells("atmdFileName").Value, True)
                                Process.Start("C:\Temp\TimeTracker_DMS\Task\" & grdTskAtt.CurrentRow.Cells("atmdFileName").Value)
                            Else
                                System.IO.File.Copy(ls_FilePath, "C:\Temp\TimeTracker_DMS\Task\" & grdTskAtt.CurrentRow.Cells("atmdFileName").Value)
                                Process.Start("C:\Temp\TimeTracker_DMS\Task\" & grdTskAtt.CurrentRow.Cells("atmdFileName").Value)
                            End If
                        End If
                    End If
                End If
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")


        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the DMS folder for the current time entry exists, then copies the entry's new
    ''' attachments into it. The folder must exist before the copy, because File.Copy does not
    ''' create directories.
    ''' </summary>
    Private Sub wp_DMS()

        Dim ls_Path As String
        Try

            ls_Path = BasCommon.DMSPath
            ' Example: DMSPath D:\Docs and wl_TmdID 42 give D:\Docs\TimeTracker_DMS\Task\42, the
            ' same folder wp_ViewAttachment reads from.
            ls_Path = ls_Path & "\TimeTracker_DMS\Task\" & CStr(wl_TmdID)

            ' wp_CheckDirectory also returns False if its check fails, so a failure leads to a
            ' create attempt.
            If wp_CheckDirectory(ls_Path) = False Then
                wp_CreateDirectory(ls_Path)
            End If

            If ls_Path <> "" Then
                wp_CopyFlieClientToServer(ls_Path)
            End If

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether the folder exists. If an exception is shown, the result is left at the
    ''' default False.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If System.IO.Directory.Exists(FilePath) = False Then
                wp_CheckDirectory = False
            Else
                wp_CheckDirectory = True
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Function

    ''' <summary>
    ''' Copies each unsaved, non-deleted attachment from its local path into FilePath, keeping its
    ''' file name. It works through the table itself rather than the filtered view, so IsDeleted is
    ''' tested explicitly.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)
        Dim ls_Path As String
        Dim ls_FileName As String
        Dim ldr_RowDR As DataRow
        Try

            For Each ldr_RowDR In odt_TskAttachment.Rows

                ' atmdID = 0 marks rows added in this session. Rows loaded from the database carry
                ' their server ID and are not copied again.
                If ldr_RowDR("atmdID") = 0 AndAlso Not CBool(ldr_RowDR("IsDeleted")) Then
                    If wl_TmdID <> 0 Then
                        ls_FileName = ldr_RowDR("atmdFileName")
                        ls_Path = ldr_RowDR("atmdFilePath")

                        ' Rows with no local path, such as those loaded from the database, are
                        ' skipped.
                        If ls_Path <> "" Then
                            ' File.Copy does not overwrite. An existing target raises an
                            ' exception, which is shown, and the remaining rows are still
                            ' copied.
                            Try
                                System.IO.File.Copy(ls_Path, FilePath & "\" & ls_FileName)
                            Catch exCopy As Exception
                                MsgBox(exCopy.Message, MsgBoxStyle.Critical, "TimeTracker")
                            End Try
                        End If
                    End If
                End If

            Next ldr_RowDR

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
