' A settings form loads the backup folder path stored in the SystemSettingsChild row with sspID 5,
' shows it for editing in the pgBkpSettings property grid, saves it back, and can test the folder
' by writing and reading a temporary file. On load, wp_Fill puts the stored value into objCB and
' binds objCB to the grid, so edits in the grid change objCB.Backup_Path directly. Save passes
' that value to wp_Edit, which writes it to the database and then copies it to
' BasCommon.BackupPath. Verify checks that the folder exists, then writes, reads back and deletes
' BkTemp\TT.txt between calls to wp_CreateDirectory and wp_DeleteDirectory.
Option Explicit On
Option Strict Off


Imports System
Imports System.IO
Imports System.net
Imports System.text
Public Class frmBackupControlPanel
    Implements IMaster

    ''' <summary>
    ''' ws_BkpPath only keeps the value read by wp_Fill. Every other method reads the path from
    ''' objCB.Backup_Path, which holds the grid's current edits.
    ''' </summary>
    Dim ws_BkpPath As String
    Dim objCB As New clsBakup

#Region "IMaster"

    Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Sub wp_Edit() Implements IMaster.wp_Edit
        Try

            Dim BkpPath As String = objCB.Backup_Path


            ' Doubling single quotes keeps a path such as C:\O'Neil\Bk as one SQL literal,
            ' 'C:\O''Neil\Bk'. It targets the same row that wp_Fill reads.
            Dim ws_Qry As String = "UPDATE SystemSettingsChild SET sscText1 = '" & Replace(BkpPath, "'", "''") & "' WHERE sspID = " & 5

            clsDataStore.Access.UpdateStatement(ws_Qry)

            ' This runs only if UpdateStatement returns without throwing. On an exception, the
            ' Catch shows the message and BasCommon.BackupPath keeps its old value.
            BasCommon.BackupPath = BkpPath
            MsgBox("Backup Path saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Sub wp_Fill() Implements IMaster.wp_Fill
        Try

            Dim ws_Qry As String = "SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & 5

            ' IIf evaluates both of its branches, so the query runs twice. A DBNull result becomes
            ' an empty string.
            ws_BkpPath = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_Qry)), "", clsDataStore.Access.GetSingleValue(ws_Qry))

            objCB.Backup_Path = ws_BkpPath
            ' Binding happens after Backup_Path is set, so the grid opens showing the loaded
            ' value.
            Me.pgBkpSettings.SelectedObject = objCB
            ObjectForm.gs_Dialog = "Backup"

        Catch ex As Exception
            ' After a failed load Save is disabled, so the unloaded path cannot overwrite the
            ' stored setting.
            btnSave.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region


    Private Sub frmBackupControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Fill()
            ' wp_Fill catches its own errors, so the grid is still shown when loading fails.
            Me.pgBkpSettings.Visible = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Edit()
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


    Private Sub tsbVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVerify.Click

        Dim lb As Boolean
        Dim sm As String

        Try
            ' A missing folder is reported as Not OK without anything being written.
            If Directory.Exists(objCB.Backup_Path) = True Then

                Call wp_CreateDirectory(objCB.Backup_Path)
                Try
                    Call wp_MkNotePadFile()
                Finally
                    ' Because of the Finally, wp_DeleteDirectory runs even when wp_MkNotePadFile
                    ' throws. The exception then reaches the outer Catch, which shows it instead
                    ' of the OK message.
                    Call wp_DeleteDirectory(objCB.Backup_Path)
                End Try

                ' wp_MkNotePadFile rethrows its errors, so OK here means the folder exists and
                ' the test file could be written.
                lb = True
                sm = " Backup Path ...  OK " & vbNewLine
            Else
                lb = False
                sm = " Backup Path ...   Not OK" & vbNewLine
            End If

            If lb = True Then
                MsgBox(sm, MsgBoxStyle.Information, "TimeTracker")
            Else
                MsgBox(sm, MsgBoxStyle.Critical, "TimeTracker")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_MkNotePadFile()

        Try
            Dim stream As System.IO.StreamWriter
            Dim ws_BkpFolder As String = objCB.Backup_Path
            Dim ws_str1 As String

            ' For example, a Backup_Path of D:\Bk gives D:\Bk\BkTemp\TT.txt.
            ws_str1 = ws_BkpFolder & "\BkTemp\TT.txt"

            If ws_str1 = "" Then
                Exit Sub
            End If


            ' Passing True opens the file in append mode, so a leftover TT.txt gets another line.
            ' Only the first line is checked afterwards.
            stream = New System.IO.StreamWriter(ws_str1, True)
            stream.WriteLine("TimeTracker Backup")
            stream.Close()

            ' The writer was closed just before this call, so the file can be reopened for reading
            ' before it is deleted.
            Call wp_VerifyNotepadContent()

            System.IO.File.Delete(ws_str1)


        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub wp_VerifyNotepadContent()

        Dim sr As System.IO.StreamReader
        Dim ws_c As String = ""

        Try
            Dim ws_notePad As String
            Dim ws_c1 As String


            Dim ws_BkpTempFolder As String = objCB.Backup_Path
            ws_notePad = ws_BkpTempFolder & "\BkTemp\TT.txt"

            sr = File.OpenText(ws_notePad)

            ws_c1 = sr.ReadLine()

            ' The first line must exactly match the text written by wp_MkNotePadFile. A mismatch
            ' or an exception here is shown in a message box, and the method returns normally to
            ' its caller.
            If ws_c1 = "TimeTracker Backup" Then
                sr.Dispose()
                Exit Sub
            Else
                sr.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            sr = Nothing
        End Try

    End Sub


End Class
