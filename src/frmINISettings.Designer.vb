<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINISettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDBPath = New System.Windows.Forms.Label
        Me.lblBupath = New System.Windows.Forms.Label
        Me.btnDB = New System.Windows.Forms.Button
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnverify = New System.Windows.Forms.Button
        Me.txtDBPath = New System.Windows.Forms.TextBox
        Me.txtBackupPath = New System.Windows.Forms.TextBox
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbImport = New System.Windows.Forms.ToolStripButton
        Me.tssImport = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExport = New System.Windows.Forms.ToolStripButton
        Me.tssExport = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.txtDMSPath = New System.Windows.Forms.TextBox
        Me.lblDmsPath = New System.Windows.Forms.Label
        Me.btnDMS = New System.Windows.Forms.Button
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDBPath
        '
        Me.lblDBPath.AutoSize = True
        Me.lblDBPath.Location = New System.Drawing.Point(9, 53)
        Me.lblDBPath.Name = "lblDBPath"
        Me.lblDBPath.Size = New System.Drawing.Size(78, 13)
        Me.lblDBPath.TabIndex = 0
        Me.lblDBPath.Text = "Database Path"
        '
        'lblBupath
        '
        Me.lblBupath.AutoSize = True
        Me.lblBupath.Location = New System.Drawing.Point(9, 134)
        Me.lblBupath.Name = "lblBupath"
        Me.lblBupath.Size = New System.Drawing.Size(66, 13)
        Me.lblBupath.TabIndex = 1
        Me.lblBupath.Text = "Backup Path"
        Me.lblBupath.Visible = False
        '
        'btnDB
        '
        Me.btnDB.BackColor = System.Drawing.Color.White
        Me.btnDB.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDB.ForeColor = System.Drawing.Color.Black
        Me.btnDB.Location = New System.Drawing.Point(474, 48)
        Me.btnDB.Name = "btnDB"
        Me.btnDB.Size = New System.Drawing.Size(33, 23)
        Me.btnDB.TabIndex = 2
        Me.btnDB.Text = "..."
        Me.btnDB.UseVisualStyleBackColor = False
        '
        'btnBackup
        '
        Me.btnBackup.BackColor = System.Drawing.Color.White
        Me.btnBackup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.ForeColor = System.Drawing.Color.Black
        Me.btnBackup.Location = New System.Drawing.Point(474, 128)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(33, 23)
        Me.btnBackup.TabIndex = 3
        Me.btnBackup.Text = "..."
        Me.btnBackup.UseVisualStyleBackColor = False
        Me.btnBackup.Visible = False
        '
        'btnverify
        '
        Me.btnverify.BackColor = System.Drawing.Color.White
        Me.btnverify.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnverify.ForeColor = System.Drawing.Color.Black
        Me.btnverify.Location = New System.Drawing.Point(91, 81)
        Me.btnverify.Name = "btnverify"
        Me.btnverify.Size = New System.Drawing.Size(66, 23)
        Me.btnverify.TabIndex = 4
        Me.btnverify.Text = "Verify"
        Me.btnverify.UseVisualStyleBackColor = False
        '
        'txtDBPath
        '
        Me.txtDBPath.Location = New System.Drawing.Point(90, 50)
        Me.txtDBPath.Name = "txtDBPath"
        Me.txtDBPath.Size = New System.Drawing.Size(377, 21)
        Me.txtDBPath.TabIndex = 5
        '
        'txtBackupPath
        '
        Me.txtBackupPath.Location = New System.Drawing.Point(91, 111)
        Me.txtBackupPath.Name = "txtBackupPath"
        Me.txtBackupPath.Size = New System.Drawing.Size(377, 21)
        Me.txtBackupPath.TabIndex = 6
        Me.txtBackupPath.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbImport, Me.tssImport, Me.tsbExport, Me.tssExport, Me.tsbClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(528, 36)
        Me.TlStrip.TabIndex = 16
        Me.TlStrip.Text = "ToolStrip"
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'tsbImport
        '
        Me.tsbImport.Image = My.Resources.Resources.Fileimport
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(43, 33)
        Me.tsbImport.Text = "Import"
        Me.tsbImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssImport
        '
        Me.tssImport.Name = "tssImport"
        Me.tssImport.Size = New System.Drawing.Size(6, 36)
        '
        'tsbExport
        '
        Me.tsbExport.Image = My.Resources.Resources.Fileexport
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(43, 33)
        Me.tsbExport.Text = "Export"
        Me.tsbExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssExport
        '
        Me.tssExport.Name = "tssExport"
        Me.tssExport.Size = New System.Drawing.Size(6, 36)
        Me.tssExport.Visible = False
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtDMSPath
        '
        Me.txtDMSPath.Location = New System.Drawing.Point(90, 126)
        Me.txtDMSPath.Name = "txtDMSPath"
        Me.txtDMSPath.Size = New System.Drawing.Size(377, 21)
        Me.txtDMSPath.TabIndex = 30
        Me.txtDMSPath.Visible = False
        '
        'lblDmsPath
        '
        Me.lblDmsPath.AutoSize = True
        Me.lblDmsPath.ForeColor = System.Drawing.Color.Black
        Me.lblDmsPath.Location = New System.Drawing.Point(9, 119)
        Me.lblDmsPath.Name = "lblDmsPath"
        Me.lblDmsPath.Size = New System.Drawing.Size(53, 13)
        Me.lblDmsPath.TabIndex = 31
        Me.lblDmsPath.Text = "DMS Path"
        Me.lblDmsPath.Visible = False
        '
        'btnDMS
        '
        Me.btnDMS.BackColor = System.Drawing.Color.White
        Me.btnDMS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMS.ForeColor = System.Drawing.Color.Black
        Me.btnDMS.Location = New System.Drawing.Point(474, 117)
        Me.btnDMS.Name = "btnDMS"
        Me.btnDMS.Size = New System.Drawing.Size(33, 23)
        Me.btnDMS.TabIndex = 32
        Me.btnDMS.Text = "..."
        Me.btnDMS.UseVisualStyleBackColor = False
        Me.btnDMS.Visible = False
        '
        'frmINISettings
        '
        Me.AcceptButton = Me.btnverify
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(528, 115)
        Me.Controls.Add(Me.btnDMS)
        Me.Controls.Add(Me.txtDMSPath)
        Me.Controls.Add(Me.lblDmsPath)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.txtBackupPath)
        Me.Controls.Add(Me.txtDBPath)
        Me.Controls.Add(Me.btnverify)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.btnDB)
        Me.Controls.Add(Me.lblBupath)
        Me.Controls.Add(Me.lblDBPath)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmINISettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INI Settings"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDBPath As System.Windows.Forms.Label
    Friend WithEvents lblBupath As System.Windows.Forms.Label
    Friend WithEvents btnDB As System.Windows.Forms.Button
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnverify As System.Windows.Forms.Button
    Friend WithEvents txtDBPath As System.Windows.Forms.TextBox
    Friend WithEvents txtBackupPath As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssImport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssExport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtDMSPath As System.Windows.Forms.TextBox
    Friend WithEvents lblDmsPath As System.Windows.Forms.Label
    Friend WithEvents btnDMS As System.Windows.Forms.Button
End Class
