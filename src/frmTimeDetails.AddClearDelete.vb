Option Explicit On
Imports Infragistics.Win.UltraWinSchedule


Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Generated Calender Variables"

#End Region

    ''' <summary>
    ''' Saves the active day's entry. It first routes the current entry into odt_TimeDet, then
    ''' totals the hours and works out overtime. After that it inserts a Timesheet header and each
    ''' new detail row, with the row's links, attachments and FTP files, all inside one transaction.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim wd_NoOfHours, wd_OTHrs As Double
        Dim ls_SQL, ld_Date As String
        Dim ls_Notes, ls_LinkNotes, ls_FtpDoc As String
        Dim orow, ar As DataRow
        Dim lrow As DataRow
        Dim ftprow As DataRow


        Try
            ' A wl_TimeDetID of 0 goes to wp_AddDetails, and any other value goes to
            ' wp_EditDetails.
            If wl_TimeDetID = 0 Then
                Call wp_AddDetails()
            Else
                Call wp_EditDetails()
            End If


            'Chk Ot Exceeding Or Not


            ld_Date = "'" & Format(o_MonthView.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd") & "'"
            ' Only rows that are not flagged deleted and have tsIncludeInWrkHrs True are counted.
            ' With no such rows, SUM returns DBNull and 0 is used. IIf evaluates both branches, so
            ' Compute runs twice.
            wd_NoOfHours = IIf(IsDBNull(odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")) = True,
                               0, odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))

            ' The Dralaren edition computes no overtime, so wd_OTHrs stays 0 and no OT reason is
            ' added later.
            If lg_Edition = clsCore.Edition.Dralaren Then
            Else
                ' A wl_HlfDay of 7 halves the field wd_BaseHrs itself. Example: base 8 and 5.5
                ' hours worked give base 4 and 1.5 overtime hours.
                If wl_HlfDay = 7 Then
                    wd_BaseHrs = Math.Round(wd_BaseHrs / 2, 2)
                    If wd_NoOfHours > wd_BaseHrs Then
                        wd_OTHrs = Math.Round(wd_NoOfHours - wd_BaseHrs, 2)
                    End If
                Else
                    ' When any of wl_HllID, wl_LvID or wl_RlID is above 0, every hour counts as
                    ' overtime, so 3 hours worked gives 3 overtime hours.
                    If wl_HllID > 0 Or wl_LvID > 0 Or wl_RlID > 0 Then
                        wd_OTHrs = Math.Round(wd_NoOfHours, 2)
                    Else
                        If wd_NoOfHours > wd_BaseHrs Then
                            wd_OTHrs = Math.Round(wd_NoOfHours - wd_BaseHrs, 2)
                        End If
                    End If
                End If
            End If

            ' Nothing is written, and no transaction starts, when odt_TimeDet has no rows.
            If odt_TimeDet.Rows.Count > 0 Then
                OAccessTrans.BeginTransaction()
                ' The invariant culture keeps "." as the decimal mark in any locale, so 7.5 is
                ' written as 7.5, not 7,5. The returned key becomes wl_TmID for the detail
                ' inserts.
                ls_SQL = "INSERT INTO Timesheet(tmDate,tmOTHours,tmNoOfHours,empID,hllID) VALUES(" & ld_Date & "," & Convert.ToString(wd_OTHrs, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(wd_NoOfHours, System.Globalization.CultureInfo.InvariantCulture) & "," & wl_EmpID & "," & wl_HllID & ")"
                wl_TmID = OAccessTrans.InsertStatement(ls_SQL)

                For Each orow In odt_TimeDet.Rows
                    ' Only rows with TmID 0 are inserted here. Single quotes in the notes are
                    ' doubled so the SQL string stays intact.
                    If orow("TmID") = 0 Then
                        ls_Notes = orow("tmdtNotes")
                        ls_Notes = ls_Notes.Replace("'", "''")
                        ls_SQL = " INSERT INTO TimeSheetDetail(tmID,PMID,WMID,tsID,stsID,TmdFromTime, " & _
                            "TmdToTime,TmdNoOfHours,tmdtNotes) VALUES(" & wl_TmID & "," & orow("ProjectID") & "," & "" & _
                            orow("WorkID") & "," & orow("TaskID") & "," & "" & orow("SubTaskID") & "," & "'" & _
                            FormatDateTime(orow("FromTime"), DateFormat.ShortTime) & "'," & "'" & FormatDateTime(orow("ToTime"), _
                            DateFormat.ShortTime) & "'," & "" & Convert.ToString(orow("TmdNoOfHours"), System.Globalization.CultureInfo.InvariantCulture) & ",'" & ls_Notes & "')"
                        ' wl_TmdID keys the link, attachment and FTP rows below and names the DMS
                        ' folder used by wp_DMS.
                        wl_TmdID = OAccessTrans.InsertStatement(ls_SQL)

                        If lg_Edition = clsCore.Edition.Dralaren Then
                        End If

                        ' Pending link rows (no stored ID, no tmdID, not deleted) are attached to
                        ' this detail. They are then stamped with wl_TmdID, so later detail rows
                        ' in the outer loop skip them and all pending links go to the first
                        ' inserted detail.
                        For Each lrow In odt_TskLink.Rows
                            If lrow("ltmdID") = 0 AndAlso lrow("tmdID") = 0 AndAlso Not CBool(lrow("IsDeleted")) Then
                                ls_LinkNotes = lrow("ltmdNotes")
                                ls_LinkNotes = ls_LinkNotes.Replace("'", "''")
                                ls_SQL = "INSERT INTO LinkTimeSheetDetail(tmdID,ltmdFilePath,ltmdFileName,ltmdNotes)VALUES(" & wl_TmdID & ",'" & _
                                    Convert.ToString(lrow("ltmdFilePath")).Replace("'", "''") & "'," & "'" & _
                                    Convert.ToString(lrow("ltmdFileName")).Replace("'", "''") & "'," & "'" & ls_LinkNotes & "')"
                                OAccessTrans.InsertStatement(ls_SQL)
                                lrow("tmdID") = wl_TmdID
                            End If
                        Next

                        For Each ar In odt_TskAttachment.Rows
                            If ar("atmdID") = 0 AndAlso ar("tmdID") = 0 AndAlso Not CBool(ar("IsDeleted")) Then
                                ls_SQL = "INSERT INTO AttachmentTimesheetDetail(tmdID,atmdFileName,atmdNotes)VALUES(" & wl_TmdID & "," & "'" &
                                Convert.ToString(ar("atmdFileName")).Replace("'", "''") & "'," & "'" & Convert.ToString(ar("atmdNotes")).Replace("'", "''") & "')"

                                OAccessTrans.InsertStatement(ls_SQL)
                                ' wp_DMS copies every pending attachment that has a local path
                                ' into the folder for wl_TmdID, not only this row.
                                Call wp_DMS()
                                ar("tmdID") = wl_TmdID
                            End If
                        Next

                        ' Insert FTP Details
                        For Each ftprow In odt_FTP.Rows
                            If ftprow("ftmdID") = 0 AndAlso ftprow("tmdID") = 0 AndAlso Not CBool(ftprow("IsDeleted")) Then
                                ls_FtpDoc = ftprow.Item("ftmdFileName")
                                ls_SQL = "INSERT INTO FtpTimesheetDetail(tmdID,ftmdFileName, ftmdNotes,ftmdFilesize) " & _
                                        " VALUES(" & wl_TmdID & ",'" & ls_FtpDoc.Replace("'", "''") & "'," & "'" & _
                                         Convert.ToString(ftprow("ftmdNotes")).Replace("'", "''") & "'," & Convert.ToString(ftprow("ftmdFilesize"), System.Globalization.CultureInfo.InvariantCulture) & ")"

                                OAccessTrans.InsertStatement(ls_SQL)

                                ' The upload runs after its row is inserted. An exception from it
                                ' reaches the Catch and rolls back the transaction.
                                Call wp_Upload_File_On_FTP(ls_FtpDoc)
                                ftprow("tmdID") = wl_TmdID
                            End If
                        Next
                    End If
                Next

                'Insert OT Reson
                If lg_Edition = clsCore.Edition.Dralaren Then
                Else
                    ' The OT reason is written before the commit, so it is kept or undone together
                    ' with the other inserts.
                    If wd_OTHrs > 0 Then Call wp_AddOTReason()
                End If

                OAccessTrans.CommitTransaction()
            End If

        Catch ex As Exception
            ' Every insert in this transaction is undone. Files already copied or uploaded are not
            ' undone.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ' OAccessTrans is cleared on every path, so it must be set again before wp_Add runs
            ' next.
            OAccessTrans = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' wp_Clear and wp_Delete satisfy ITransaction and do nothing.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

End Class
