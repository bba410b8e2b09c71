' A settings form that reads, edits, verifies and saves folder paths kept in the INI file at
' sl_INIPath. On load, the DB path box is filled from key "Path" in section "App". The browse
' buttons put a chosen folder into the DB, backup or DMS box. Verify checks the DB folder, and
' Save writes the DB path back and then exits the application. Import overwrites the INI file with
' a chosen file and refills the boxes, and Export copies the INI file into a chosen folder.
Option Strict On
Option Explicit On
Imports System.IO
Imports System
Imports System.Data.SqlClient
Imports GalbetiaKey

Public Class frmINISettings

#Region "working procedures"

    ''' <summary>
    ''' The dialog opens at the folder now in the box, and ShowDialog's result is not checked. On
    ''' Cancel, SelectedPath keeps that starting value, so the box is rewritten unchanged.
    ''' </summary>
    Private Sub wp_DBPath()
        Try

            Me.Cursor = Cursors.WaitCursor

            Dim sl_Path As New FolderBrowserDialog

            sl_Path.SelectedPath = Me.txtDBPath.Text
            sl_Path.ShowDialog()

            If sl_Path.SelectedPath <> "" Then
                Me.txtDBPath.Text = sl_Path.SelectedPath.ToString
            Else

            End If

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_DBPath()")
        End Try

    End Sub

    ''' <summary>
    ''' Works like wp_DBPath but on the backup box. wp_Save does not write this value, so it
    ''' persists only through whatever wf_ReadIni_BackupPath reads.
    ''' </summary>
    Private Sub wp_BackupPath()
        Try

            Me.Cursor = Cursors.WaitCursor

            Dim sl_Path As New FolderBrowserDialog

            sl_Path.SelectedPath = Me.txtBackupPath.Text
            sl_Path.ShowDialog()

            If sl_Path.SelectedPath <> "" Then
                Me.txtBackupPath.Text = sl_Path.SelectedPath.ToString
            Else

            End If

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " wp_BackupPath() ")
        End Try

    End Sub

    ''' <summary>
    ''' Checks for a "DB" subfolder under the chosen path, not for the path itself. For example,
    ''' "C:\Data" passes only if "C:\Data\DB" exists.
    ''' </summary>
    Private Sub wp_verify()
        Try
            Dim bl_Check As Boolean
            Dim msg As String

            'check DB Path
            If Directory.Exists(Me.txtDBPath.Text & "\DB") = True Then
                bl_Check = True
                msg = " DB Path ...  OK " & vbCrLf
            Else
                bl_Check = False
                msg = " DB Path ...   Not OK" & vbCrLf
            End If

            If bl_Check = True Then
                'Share path ok 
                MsgBox(msg, MsgBoxStyle.Information, "TimeTracker")

            Else
                MsgBox(msg, MsgBoxStyle.Critical, "TimeTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Save")
        End Try
    End Sub

    Private Sub wp_Save()

        Try

            ' An empty box skips the write and keeps the stored value, yet the saved message and
            ' the exit below still run.
            If Me.txtDBPath.Text <> "" Then
                'TimeTracker.INI
                INIReadWrite.INIWrite(sl_INIPath, "App", "Path", Me.txtDBPath.Text)
            End If

            MsgBox("Record Saved !" & vbCrLf & "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "TimeTracker")
            ' Exit closes every open form. The message tells the user to restart so the new value
            ' is read again.
            Application.Exit()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " wp_Save()")
        End Try

    End Sub

    ''' <summary>
    ''' Cancel leaves FileName empty, so the INI file is untouched and the boxes are not reloaded.
    ''' </summary>
    Private Sub wp_Import()
        Try

            Dim dlg As New System.Windows.Forms.OpenFileDialog

            dlg.Filter = "Galbetia INIFile (*.ini)|*.ini"
            dlg.CheckFileExists = True

            dlg.ShowDialog()

            If dlg.FileName <> "" Then
                ' The imported file replaces the file at sl_INIPath, so any keys missing from it
                ' are gone afterwards.
                FileCopy(dlg.FileName, sl_INIPath)
                Call wp_ReadINISettings()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Export()

        Try
            Dim dlg As New FolderBrowserDialog

            dlg.ShowDialog()

            If dlg.SelectedPath <> "" Then
                ' Keeps the INI file's own name in the chosen folder. For example, "C:\App\x.ini"
                ' exported to "D:\Bk" becomes "D:\Bk\x.ini".
                FileCopy(sl_INIPath, dlg.SelectedPath & "\" & System.IO.Path.GetFileName(sl_INIPath))
                MsgBox("File Exported Successfully at " & vbCrLf & dlg.SelectedPath & "\" & System.IO.Path.GetFileName(sl_INIPath), MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Refills the backup and DB boxes from the wf_ read functions, for use after the INI file has
    ''' been replaced.
    ''' </summary>
    Private Sub wp_ReadINISettings()
        Try
            Me.txtBackupPath.Text = CStr(wf_ReadIni_BackupPath())
            Me.txtDBPath.Text = wf_ReadINI_DBPath()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Tests that the DMS folder can be written to by appending a line to a file in a fixed
    ''' subfolder and deleting it. That subfolder must already exist, or the StreamWriter throws and
    ''' the catch shows the message.
    ''' </summary>
    Private Sub wp_MkNotePadFile()
        Try
            Dim path As String = Me.txtDMSPath.Text & "\TimeTracker_DMS\TT.txt"
            ' The path is built before this check, but nothing is written when the box is empty.
            If Me.txtDMSPath.Text = "" Then
                Exit Sub
            End If
            'Create the file.
            Dim file As System.IO.StreamWriter = New System.IO.StreamWriter(path, True)
            file.WriteLine("TimeTracker DMS")
            file.Close()
            'now delete file
            System.IO.File.Delete(path)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

    Private Sub frmINISettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only the DB path is loaded here; the backup and DMS boxes are not filled on load.
            Me.txtDBPath.Text = INIReadWrite.INIRead(sl_INIPath, "App", "Path")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " frmINISettings_Load() ")
        End Try
    End Sub

    Private Sub frmINISettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Nothing sets e.Cancel, so closing always goes ahead and this reference is dropped
            ' each time.
            objfrmINISettings = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The DMS box gets the same browse behaviour as the others, but wp_Save never writes it.
    ''' </summary>
    Private Sub btnDMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDMS.Click
        Try

            Dim sl_Path As New FolderBrowserDialog

            sl_Path.SelectedPath = Me.txtDMSPath.Text
            sl_Path.ShowDialog()

            If sl_Path.SelectedPath <> "" Then
                Me.txtDMSPath.Text = sl_Path.SelectedPath.ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackup.Click

        Try
            Call wp_BackupPath()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnBackup_Click()")
        End Try

    End Sub

    Private Sub btnDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDB.Click
        Try
            Call wp_DBPath()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnDB_Click()")
        End Try

    End Sub

    Private Sub btnverify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnverify.Click
        Try

            Call wp_verify()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " btnverify_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' These toolbar handlers have no Try of their own and rely on the handler inside each wp_
    ''' routine.
    ''' </summary>
    Private Sub tsbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImport.Click
        Call wp_Import()
    End Sub

    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        Call wp_Export()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Call wp_Save()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


End Class
