Imports Microsoft.Office.Interop
Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable Declaration"

#End Region


    ''' <summary>
    ''' Saves the day's timesheet in one transaction. First the entry on screen is pushed into
    ''' odt_TimeDet by wp_AddDetails or wp_EditDetails. Then the Timesheet header gets the total and
    ''' overtime hours. Next, each cached detail row and its link, attachment and FTP child rows are
    ''' deleted, inserted or updated. Last, the overtime reason row is kept or removed. Server-side
    ''' FTP deletes wait until after the commit, and any exception rolls back and shows the message.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ld_OTHrs, ld_NoHrs As Double
        Dim ls_Date, ls_File_Path, ls_Notes, ls_Exis_Server_FileName, ls_File_Size, ls_SQl As String
        Dim lo_Tr As New clsDataStore.Access.Transaction
        ' Server file names of deleted FTP rows are collected here and removed only after the
        ' commit, so a failed save leaves those server files in place.
        Dim lo_FtpDelFiles As New System.Collections.Generic.List(Of String)
        Dim lo_dr, lo_AttDr, lo_ftpdr, lo_LinkDr As DataRow
        Try
            ' A zero wl_TimeDetID takes the add path and any other value the edit path. Either
            ' must finish first, because the totals below are computed from odt_TimeDet.
            If wl_TimeDetID = 0 Then
                wp_AddDetails()
            Else
                wp_EditDetails()
            End If
            ls_Date = "'" & Format(o_MonthView.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd") & "'"
            ' Only rows not flagged deleted and marked tsIncludeInWrkHrs count. Compute returns
            ' DBNull when no row matches, which becomes 0, and IIf runs Compute twice. Example:
            ' included rows of 3.5 and 4.75 plus an excluded 1.0 give 8.25.
            ld_NoHrs = IIf(IsDBNull(odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            ' When lg_Edition is 8 no overtime is computed and ld_OTHrs stays 0.
            If lg_Edition = 8 Then
            ElseIf wl_HlfDay = 7 Then
                ' wd_BaseHrs is halved in place, so the field keeps the halved value after this
                ' call. Example: a base of 8 becomes 4, and 6.5 worked hours give 2.5 overtime
                ' hours.
                wd_BaseHrs = Math.Round(wd_BaseHrs / 2, 2)
                If ld_NoHrs > wd_BaseHrs Then
                    ld_OTHrs = Math.Round(ld_NoHrs - wd_BaseHrs, 2)
                End If

            Else
                ' When any of wl_HllID, wl_LvID or wl_RlID is positive, every included hour counts
                ' as overtime, so 5 hours give 5. Otherwise only hours above wd_BaseHrs count:
                ' 9.25 against 8 gives 1.25, and 7.5 gives 0.
                If wl_HllID > 0 Or wl_LvID > 0 Or wl_RlID > 0 Then
                    ld_OTHrs = Math.Round(ld_NoHrs, 2)
                Else
                    If ld_NoHrs > wd_BaseHrs Then
                        ld_OTHrs = Math.Round(ld_NoHrs - wd_BaseHrs, 2)

                    End If

                End If

            End If
            ' The header update and every detail and child statement below share lo_Tr, so they
            ' commit or roll back together.
            lo_Tr.BeginTransaction()

            ' Numbers are written with the invariant culture so a decimal comma in the user's
            ' locale cannot break the SQL; 8.25 stays "8.25".
            ls_SQl = "UPDATE Timesheet SET tmOTHours = " & ld_OTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", tmNoOfHours = " & ld_NoHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",hllID = " & wl_HllID & ", rlID = " & wl_RlID & " WHERE tmID = " & wl_TmID & ""

            lo_Tr.UpdateStatement(ls_SQl)

            ' Each cached row is handled by its state. A DBNull TmdID is skipped. IsDeleted with a
            ' positive TmdID is deleted, TmdID 0 is inserted, and a positive TmdID is updated.
            ' Deleted rows with TmdID 0 were never saved, so nothing is sent for them.
            For Each lo_dr In odt_TimeDet.Rows
                ls_Date = o_MonthView.CalendarInfo.ActiveDay.Date

                If Not IsDBNull(lo_dr("TmdID")) Then
                    If lo_dr("IsDeleted") = True Then
                        If lo_dr("TmdID") > 0 Then
                            ls_SQl = "DELETE FROM TimeSheetDetail WHERE TmdID=" & lo_dr("TmdID")
                            lo_Tr.DeleteStatement(ls_SQl)
                            ls_SQl = Nothing
                        End If
                    Else
                        If lo_dr("TmdID") = 0 Then

                            ls_Date = Format(o_MonthView.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
                            ' The ID columns go in unquoted, so each must hold a number, which
                            ' wp_AddTemp ensures by storing 0 for no selection. Times use the
                            ' short time format, and notes have single quotes doubled.
                            ls_SQl = " INSERT INTO TimeSheetDetail(tmID," & _
                                    "PMID," & _
                                    "WMID," & _
                                    "tsID," & _
                                    "stsID," & _
                                    "TmdFromTime, " & _
                                    "TmdToTime," & _
                                    "TmdNoOfHours,tmdtNotes) " & _
                                    "VALUES(" & wl_TmID & "," & _
                                    lo_dr("ProjectID") & "," & _
                                    "" & lo_dr("WorkID") & "," & _
                                    lo_dr("TaskID") & "," & _
                                    "" & lo_dr("SubTaskID") & "," & _
                                    "'" & FormatDateTime(lo_dr("FromTime"), vbShortTime) & "'," & _
                                    "'" & FormatDateTime(lo_dr("ToTime"), vbShortTime) & "'," & _
                                    "" & Convert.ToString(lo_dr("TmdNoOfHours"), System.Globalization.CultureInfo.InvariantCulture) & ",'" & Replace("" & lo_dr("tmdtNotes"), "'", "''") & "')"


                            ' The key returned for the new detail becomes wl_TmdID. The child
                            ' inserts below use it as tmdID, and the FTP upload builds its server
                            ' folder from it.
                            wl_TmdID = lo_Tr.InsertStatement(ls_SQl)

                            ' The link, attachment and FTP tables are walked in full for each new
                            ' detail row. A child row is inserted only while both its own key and
                            ' tmdID are 0, and its tmdID is then set to wl_TmdID. Because of that,
                            ' a later new detail row in the same save does not insert it again.
                            For Each lo_LinkDr In odt_TskLink.Rows


                                If lo_LinkDr("IsDeleted") = True Then
                                    ' Deleted child rows are removed only if they carry a positive
                                    ' key; rows that were never saved are skipped.
                                    If lo_LinkDr("ltmdID") > 0 Then
                                        ls_SQl = "DELETE FROM LinkTimeSheetDetail  WHERE ltmdID = " & lo_LinkDr("ltmdID")
                                        lo_Tr.DeleteStatement(ls_SQl)
                                    End If

                                Else
                                    If lo_LinkDr("ltmdID") = 0 And lo_LinkDr("tmdID") = 0 Then

                                        If wl_TmdID <> 0 Then
                                            ls_SQl = "INSERT INTO LinkTimeSheetDetail(" & _
                                                        "tmdID," & _
                                                        "ltmdFilePath," & _
                                                        "ltmdFileName," & _
                                                        "ltmdNotes)" & _
                                                        "VALUES(" & wl_TmdID & ",'" & _
                                                        Replace("" & lo_LinkDr("ltmdFilePath"), "'", "''") & "'," & _
                                                        "'" & Replace("" & lo_LinkDr("ltmdFileName"), "'", "''") & "'," & _
                                                        "'" & Replace("" & lo_LinkDr("ltmdNotes"), "'", "''") & "')"
                                            lo_Tr.InsertStatement(ls_SQl)
                                            lo_LinkDr("tmdID") = wl_TmdID
                                        End If

                                    End If

                                End If


                            Next

                            For Each lo_AttDr In odt_TskAttachment.Rows


                                If lo_AttDr("IsDeleted") = True Then
                                    If lo_AttDr("atmdID") > 0 Then
                                        ls_SQl = "DELETE FROM AttachmentTimesheetDetail  WHERE atmdID = " & lo_AttDr("atmdID")
                                        lo_Tr.DeleteStatement(ls_SQl)
                                    End If

                                Else
                                    If lo_AttDr("atmdID") = 0 And lo_AttDr("tmdID") = 0 Then
                                        If wl_TmdID <> 0 Then

                                            ls_SQl = "INSERT INTO AttachmentTimesheetDetail(" & _
                                                        "tmdID," & _
                                          "atmdFileName," & _
                                          "atmdNotes)" & _
                                          "VALUES(" & wl_TmdID & "," & _
                                         "'" & Replace("" & lo_AttDr("atmdFileName"), "'", "''") & "'," & _
                                        "'" & Replace("" & lo_AttDr("atmdNotes"), "'", "''") & "')"
                                            lo_Tr.InsertStatement(ls_SQl)
                                            ' wp_DMS is called once for each inserted attachment,
                                            ' while the transaction is still open.
                                            wp_DMS()
                                            lo_AttDr("tmdID") = wl_TmdID
                                        End If
                                    End If
                                End If
                            Next

                            For Each lo_ftpdr In odt_FTP.Rows


                                If lo_ftpdr("IsDeleted") = True Then
                                    If lo_ftpdr("ftmdID") > 0 Then
                                        ' The name is read before the row is deleted so it can be
                                        ' queued. wp_DeleteFileFrom_FTP later joins it to the
                                        ' folder for wl_TmdID.
                                        ls_Exis_Server_FileName = lo_ftpdr("ftmdFileName")
                                        ls_SQl = "DELETE FROM FtpTimesheetDetail  WHERE ftmdID = " & lo_ftpdr("ftmdID")
                                        lo_Tr.DeleteStatement(ls_SQl)
                                        lo_FtpDelFiles.Add(ls_Exis_Server_FileName)
                                    End If

                                Else
                                    If lo_ftpdr("ftmdID") = 0 And lo_ftpdr("tmdID") = 0 Then

                                        If wl_TmdID <> 0 Then
                                            ls_Exis_Server_FileName = lo_ftpdr("ftmdFileName")
                                            ls_SQl = "INSERT INTO FtpTimesheetDetail(tmdID,ftmdFileName, ftmdNotes,ftmdFilesize)  VALUES(" & wl_TmdID & ",'" & Replace("" & lo_ftpdr("ftmdFileName"), "'", "''") & "','" & Replace("" & lo_ftpdr("ftmdNotes"), "'", "''") & "'," & Convert.ToString(lo_ftpdr("ftmdFilesize"), System.Globalization.CultureInfo.InvariantCulture) & ")"
                                            lo_Tr.InsertStatement(ls_SQl)
                                            ' The upload runs before the commit.
                                            ' wp_Upload_File_On_FTP keeps only the file-name part
                                            ' and creates the wl_TmdID folder when its check
                                            ' fails. Upload errors are rethrown, which rolls back
                                            ' the whole save.
                                            wp_Upload_File_On_FTP(ls_Exis_Server_FileName)
                                            lo_ftpdr("tmdID") = wl_TmdID
                                        End If

                                    End If

                                End If

                            Next
                            ls_SQl = Nothing

                        ElseIf lo_dr("TmdID") > 0 Then
                            ls_Date = Format(o_MonthView.CalendarInfo.ActiveDay.Date, "MM/dd/yyyy")
                            ' A null note is written as an empty string; otherwise single quotes
                            ' are doubled before the note is quoted into the UPDATE.
                            If IsDBNull(lo_dr("TmdtNotes")) Then
                                ls_Notes = ""
                            Else
                                ls_Notes = lo_dr("TmdtNotes")
                                ls_Notes = ls_Notes.Replace("'", "''")
                            End If


                            ls_SQl = " UPDATE TimeSheetDetail SET " & _
                                    " PMID =" & lo_dr("ProjectID") & "," & _
                                    " WMID =" & lo_dr("WorkID") & "," & _
                                    " tsID =" & lo_dr("TaskID") & ", " & _
                                    " stsID =" & lo_dr("SubTaskID") & "," & _
                                    " TmdFromTime ='" & FormatDateTime(lo_dr("FromTime"), vbShortTime) & "'," & _
                                    " TmdToTime ='" & FormatDateTime(lo_dr("ToTime"), vbShortTime) & "'," & _
                                    " tmdtNotes = '" & ls_Notes & "'," & _
                                    " TmdNoOfHours = " & Convert.ToString(lo_dr("TmdNoOfHours"), System.Globalization.CultureInfo.InvariantCulture) & "" & _
                                    " WHERE TmdID=" & lo_dr("TmdID") & ""

                            lo_Tr.UpdateStatement(ls_SQl)

                            For Each lo_LinkDr In odt_TskLink.Rows

                                If lo_LinkDr("IsDeleted") = True Then
                                    ' For existing details, link and attachment changes apply only
                                    ' while the detail row's tmdID equals wl_TmdID, the entry
                                    ' being edited. Children under other detail rows are left
                                    ' alone.
                                    If lo_LinkDr("ltmdID") > 0 And lo_dr("tmdID") = wl_TmdID Then
                                        ls_SQl = "DELETE FROM LinkTimeSheetDetail  WHERE ltmdID = " & lo_LinkDr("ltmdID")
                                        lo_Tr.DeleteStatement(ls_SQl)
                                    End If

                                Else
                                    If lo_LinkDr("ltmdID") = 0 And lo_dr("tmdID") = wl_TmdID Then
                                        If wl_TmdID <> 0 Then
                                            ls_SQl = "INSERT INTO LinkTimeSheetDetail(" & _
                                              "tmdID," & _
                                              "ltmdFilePath," & _
                                              "ltmdFileName," & _
                                              "ltmdNotes)" & _
                                              "VALUES(" & wl_TmdID & ",'" & _
                                              Replace("" & lo_LinkDr("ltmdFilePath"), "'", "''") & "'," & _
                                              "'" & Replace("" & lo_LinkDr("ltmdFileName"), "'", "''") & "'," & _
                                              "'" & Replace("" & lo_LinkDr("ltmdNotes"), "'", "''") & "')"
                                            ' The returned key is stored in ltmdID so the row no
                                            ' longer matches the insert condition of ltmdID = 0.
                                            lo_LinkDr("ltmdID") = lo_Tr.InsertStatement(ls_SQl)
                                        End If
                                    End If

                                End If


                            Next

                            For Each lo_AttDr In odt_TskAttachment.Rows


                                If lo_AttDr("IsDeleted") = True Then
                                    If lo_AttDr("atmdID") > 0 And lo_dr("tmdID") = wl_TmdID Then
                                        ls_SQl = "DELETE FROM AttachmentTimesheetDetail  WHERE atmdID = " & lo_AttDr("atmdID")
                                        lo_Tr.DeleteStatement(ls_SQl)
                                        ' Deleting an attachment also removes its local DMS copy.
                                        ' wp_DeleteDMS looks in the wl_TmdID folder and skips a
                                        ' missing file.
                                        wp_DeleteDMS(lo_AttDr("atmdFileName"))
                                    End If

                                Else
                                    If lo_AttDr("atmdID") = 0 And lo_dr("tmdID") = wl_TmdID Then
                                        If wl_TmdID <> 0 Then
                                            ls_SQl = "INSERT INTO AttachmentTimesheetDetail(" & _
                                                "tmdID," & _
                                          "atmdFileName," & _
                                          "atmdNotes)" & _
                                          "VALUES(" & wl_TmdID & "," & _
                                         "'" & Replace("" & lo_AttDr("atmdFileName"), "'", "''") & "'," & _
                                        "'" & Replace("" & lo_AttDr("atmdNotes"), "'", "''") & "')"
                                            lo_Tr.InsertStatement(ls_SQl)
                                            wp_DMS()
                                        End If
                                    End If
                                End If
                            Next

                            For Each lo_ftpdr In odt_FTP.Rows


                                If lo_ftpdr("IsDeleted") = True Then
                                    ' Unlike links and attachments, the FTP delete test does not
                                    ' check the current detail row. Any flagged FTP row with a
                                    ' positive key is deleted and queued.
                                    If lo_ftpdr("ftmdID") > 0 Then
                                        ls_Exis_Server_FileName = lo_ftpdr("ftmdFileName")
                                        ls_SQl = "DELETE FROM FtpTimesheetDetail  WHERE ftmdID = " & lo_ftpdr("ftmdID")
                                        lo_Tr.DeleteStatement(ls_SQl)
                                        lo_FtpDelFiles.Add(ls_Exis_Server_FileName)
                                    End If

                                Else
                                    If lo_ftpdr("ftmdID") = 0 And lo_dr("tmdID") = wl_TmdID Then

                                        If wl_TmdID <> 0 Then
                                            ls_Exis_Server_FileName = lo_ftpdr("ftmdFileName")
                                            ls_SQl = "INSERT INTO FtpTimesheetDetail(tmdID,ftmdFileName, ftmdNotes,ftmdFilesize)  VALUES(" & wl_TmdID & ",'" & Replace("" & lo_ftpdr("ftmdFileName"), "'", "''") & "','" & Replace("" & lo_ftpdr("ftmdNotes"), "'", "''") & "'," & Convert.ToString(lo_ftpdr("ftmdFilesize"), System.Globalization.CultureInfo.InvariantCulture) & ")"
                                            lo_Tr.InsertStatement(ls_SQl)
                                            wp_Upload_File_On_FTP(ls_Exis_Server_FileName)
                                        End If

                                    End If

                                End If

                            Next
                            ls_SQl = Nothing


                        End If


                    End If
                End If
            Next

            ' Overtime reason handling is skipped when lg_Edition is 8. Otherwise a positive
            ' wd_OTHrs keeps the reason through wp_EditOTReason, which inserts or updates
            ' depending on wl_OTID. Zero removes any reason rows through wp_DeleteOT. Both issue
            ' their statements through OAccessTrans rather than lo_Tr.
            If lg_Edition = 8 Then
            Else

                If wd_OTHrs > 0 Then

                    wp_EditOTReason()

                Else

                    wp_DeleteOT()

                End If
            End If

            ' The commit comes before any server delete, so queued files are removed only once the
            ' database no longer references them.
            lo_Tr.CommitTransaction()

            ' Each queued name is deleted from the wl_TmdID folder on the server. A file that
            ' cannot be listed is skipped without a message.
            For Each ls_DelFile As String In lo_FtpDelFiles
                wp_DeleteFileFrom_FTP(ls_DelFile)
            Next

        Catch lo_ex As Exception

            ' Any failure, including errors rethrown by the FTP and overtime helpers, rolls back
            ' lo_Tr and is shown here once. Changes already made to the cached tables, such as
            ' child tmdID values, and files already uploaded are not undone.
            lo_Tr.RollbackTransaction()
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Sub

End Class
