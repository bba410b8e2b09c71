<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSqlSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tsSqlSettings = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbImport = New System.Windows.Forms.ToolStripButton
        Me.tssImport = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExport = New System.Windows.Forms.ToolStripButton
        Me.tssExport = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.btnVerify = New System.Windows.Forms.Button
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.txtDBName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblServerName = New System.Windows.Forms.Label
        Me.lblDBName = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblUserID = New System.Windows.Forms.Label
        Me.epSQLSettings = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtDMSPath = New System.Windows.Forms.TextBox
        Me.lblDmsPath = New System.Windows.Forms.Label
        Me.btnChangeDMSPath = New System.Windows.Forms.Button
        Me.ttSqlSettings = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsSqlSettings.SuspendLayout()
        CType(Me.epSQLSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsSqlSettings
        '
        Me.tsSqlSettings.AutoSize = False
        Me.tsSqlSettings.BackColor = System.Drawing.Color.White
        Me.tsSqlSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbImport, Me.tssImport, Me.tsbExport, Me.tssExport, Me.tsbClose})
        Me.tsSqlSettings.Location = New System.Drawing.Point(0, 0)
        Me.tsSqlSettings.Name = "tsSqlSettings"
        Me.tsSqlSettings.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsSqlSettings.Size = New System.Drawing.Size(453, 36)
        Me.tsSqlSettings.TabIndex = 17
        Me.tsSqlSettings.Text = "ToolStrip"
        '
        'tsbSave
        '
        Me.tsbSave.Image = Global.TimeTracker.My.Resources.Resources.Save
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
        Me.tsbImport.Image = Global.TimeTracker.My.Resources.Resources.Fileimport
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
        Me.tsbExport.Image = Global.TimeTracker.My.Resources.Resources.Fileexport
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
        Me.tsbClose.Image = Global.TimeTracker.My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(113, 112)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(281, 21)
        Me.txtUserID.TabIndex = 20
        '
        'btnVerify
        '
        Me.btnVerify.BackColor = System.Drawing.Color.Transparent
        Me.btnVerify.Location = New System.Drawing.Point(112, 170)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(75, 23)
        Me.btnVerify.TabIndex = 24
        Me.btnVerify.Text = "Verify"
        Me.btnVerify.UseVisualStyleBackColor = False
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(113, 58)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(281, 21)
        Me.txtServer.TabIndex = 18
        '
        'txtDBName
        '
        Me.txtDBName.Location = New System.Drawing.Point(113, 85)
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.Size = New System.Drawing.Size(281, 21)
        Me.txtDBName.TabIndex = 19
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(113, 139)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(281, 21)
        Me.txtPassword.TabIndex = 21
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblServerName
        '
        Me.lblServerName.AutoSize = True
        Me.lblServerName.ForeColor = System.Drawing.Color.Black
        Me.lblServerName.Location = New System.Drawing.Point(12, 61)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(69, 13)
        Me.lblServerName.TabIndex = 22
        Me.lblServerName.Text = "Server Name"
        '
        'lblDBName
        '
        Me.lblDBName.AutoSize = True
        Me.lblDBName.ForeColor = System.Drawing.Color.Black
        Me.lblDBName.Location = New System.Drawing.Point(12, 88)
        Me.lblDBName.Name = "lblDBName"
        Me.lblDBName.Size = New System.Drawing.Size(83, 13)
        Me.lblDBName.TabIndex = 23
        Me.lblDBName.Text = "Database Name"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.ForeColor = System.Drawing.Color.Black
        Me.lblPassword.Location = New System.Drawing.Point(12, 142)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 26
        Me.lblPassword.Text = "Password"
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = True
        Me.lblUserID.ForeColor = System.Drawing.Color.Black
        Me.lblUserID.Location = New System.Drawing.Point(12, 115)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(43, 13)
        Me.lblUserID.TabIndex = 25
        Me.lblUserID.Text = "User ID"
        '
        'epSQLSettings
        '
        Me.epSQLSettings.ContainerControl = Me
        '
        'txtDMSPath
        '
        Me.txtDMSPath.Location = New System.Drawing.Point(113, 229)
        Me.txtDMSPath.Name = "txtDMSPath"
        Me.txtDMSPath.Size = New System.Drawing.Size(281, 21)
        Me.txtDMSPath.TabIndex = 27
        Me.txtDMSPath.Visible = False
        '
        'lblDmsPath
        '
        Me.lblDmsPath.AutoSize = True
        Me.lblDmsPath.ForeColor = System.Drawing.Color.Black
        Me.lblDmsPath.Location = New System.Drawing.Point(12, 232)
        Me.lblDmsPath.Name = "lblDmsPath"
        Me.lblDmsPath.Size = New System.Drawing.Size(53, 13)
        Me.lblDmsPath.TabIndex = 28
        Me.lblDmsPath.Text = "DMS Path"
        Me.lblDmsPath.Visible = False
        '
        'btnChangeDMSPath
        '
        Me.btnChangeDMSPath.BackColor = System.Drawing.Color.Transparent
        Me.btnChangeDMSPath.Location = New System.Drawing.Point(406, 227)
        Me.btnChangeDMSPath.Name = "btnChangeDMSPath"
        Me.btnChangeDMSPath.Size = New System.Drawing.Size(28, 23)
        Me.btnChangeDMSPath.TabIndex = 29
        Me.btnChangeDMSPath.Text = "..."
        Me.btnChangeDMSPath.UseVisualStyleBackColor = False
        Me.btnChangeDMSPath.Visible = False
        '
        'frmSqlSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(453, 203)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnChangeDMSPath)
        Me.Controls.Add(Me.txtDMSPath)
        Me.Controls.Add(Me.lblDmsPath)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.btnVerify)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.txtDBName)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblServerName)
        Me.Controls.Add(Me.lblDBName)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUserID)
        Me.Controls.Add(Me.tsSqlSettings)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSqlSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INI Settings"
        Me.tsSqlSettings.ResumeLayout(False)
        Me.tsSqlSettings.PerformLayout()
        CType(Me.epSQLSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsSqlSettings As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssImport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssExport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents lblDBName As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents epSQLSettings As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtDMSPath As System.Windows.Forms.TextBox
    Friend WithEvents lblDmsPath As System.Windows.Forms.Label
    Friend WithEvents btnChangeDMSPath As System.Windows.Forms.Button
    Friend WithEvents ttSqlSettings As System.Windows.Forms.ToolTip
End Class
