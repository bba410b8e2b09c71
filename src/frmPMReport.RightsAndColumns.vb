' Adjusts the report form's UI: it hides helper columns in the first band of grdReports, chosen by
' the selected report or a dropdown ID, and enables or disables the Excel export button from
' module rights. The column methods assume the grid is already bound and has the named columns.
' Each method catches any exception and shows its message in a critical "TimeTracker" message box
' instead of passing it to the caller.
Partial Public Class frmPMReport
    Inherits System.Windows.Forms.Form
    Implements IMaster

    '''************************************************************************************************
    '''Name:	wp_SetControlEditionQueries
    '''Params:	(i): Dropdown list ID; 
    '''Return:	null 
    '''Date of creation : 18.06.09
    '''Last update : 17.06.2010
    '''************************************************************************************************
    Private Sub wp_SetControlEditionQueries(ByVal i As Integer)
        Try

            ' Only dropdown ID 43 has an effect. Any other value leaves the grid's columns as they
            ' are.
            Select Case i
                Case 43
                    grdReports.DisplayLayout.Bands(0).Columns.Item("empID").Hidden = True
            End Select
        Catch ex As Exception
            ' A missing "empID" column or an unbound grid ends up here as a message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Administrators skip the rights check, so the export button keeps whatever Enabled
            ' state it already had.
            If ObjectForm.gl_ProfileID <> ObjectForm.EnumProfile.Administrator Then
                'Check module export rights
                Call modLogin.gp_CheckModuleRights(modLogin.eModules.ProjectManager_Report, wb_Export)

                ' The two branches together make the button's Enabled state equal to wb_Export as
                ' it stands after the rights check.
                If Not wb_Export Then
                    btnExportExcel.Enabled = False
                ElseIf wb_Export Then
                    btnExportExcel.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' *************************************************************************************
    ''' <summary>
    ''' Hide column grid depends on selected report
    ''' </summary> 
    ''' *************************************************************************************
    Private Sub wp_SetControlEdition()
        Dim ls_repoFileID As String
        Try

            ' The node's Tag is compared as a string, so a Tag of integer 12 becomes "12" and
            ' matches Case CStr(12). If no node is selected, SelectedNode is Nothing, the
            ' exception is caught below, and no column is hidden.
            ls_repoFileID = CStr(tvMyReports.SelectedNode.Tag)

            ' Reports 1, 2, 3, 4, 10, 11 and 12 hide the same four ID columns. Reports 21, 22 and
            ' 61 each hide a smaller set. Any other report ID hides nothing and unhides nothing.
            Select Case ls_repoFileID
                'PM Quotes
                Case CStr(1)
                    ' If a named column is missing, Item throws. Columns already hidden in this
                    ' case stay hidden, and the remaining ones are skipped.
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                Case CStr(2)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                Case CStr(3)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                'By projects
                Case CStr(4)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                Case CStr(10)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                Case CStr(11)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                'By Project Phase
                Case CStr(12)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns.Item("hllID").Hidden = True
                'Report by J by W
                Case CStr(21)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvType_syscID").Hidden = True
                Case CStr(22)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("lvID").Hidden = True
                    ' Report 22 hides "empID", the same column that dropdown 43 hides in
                    ' wp_SetControlEditionQueries.
                    grdReports.DisplayLayout.Bands(0).Columns.Item("empID").Hidden = True
                Case CStr(61)
                    grdReports.DisplayLayout.Bands(0).Columns.Item("PMID").Hidden = True

            End Select

        Catch ex As Exception
            ' An error here can leave only some of the columns for the selected report hidden.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
