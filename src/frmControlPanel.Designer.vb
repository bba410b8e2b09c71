<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControlPanel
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance333 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance334 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlPanel))
        Me.tsControlPanel = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsControlPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblMyRep = New System.Windows.Forms.Label()
        Me.lbltsk = New System.Windows.Forms.Label()
        Me.lblCP = New System.Windows.Forms.Label()
        Me.cmsDMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsDMSEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDMSPro = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsBackup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiBkEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBkPro = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttControlPanel = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsDMSSettings = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiDMSSettProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.pcControlPanel = New System.Windows.Forms.PictureBox()
        Me.pbDMS = New System.Windows.Forms.PictureBox()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.pbDMSSettings = New System.Windows.Forms.PictureBox()
        Me.pbBackupPath = New System.Windows.Forms.PictureBox()
        Me.tsControlPanel.SuspendLayout()
        Me.cmsControlPanel.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.cmsDMS.SuspendLayout()
        Me.cmsBackup.SuspendLayout()
        Me.cmsDMSSettings.SuspendLayout()
        CType(Me.pcControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDMSSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBackupPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsControlPanel
        '
        Me.tsControlPanel.BackColor = System.Drawing.Color.White
        Me.tsControlPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator2, Me.btnClose})
        Me.tsControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.tsControlPanel.Name = "tsControlPanel"
        Me.tsControlPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsControlPanel.Size = New System.Drawing.Size(1022, 36)
        Me.tsControlPanel.TabIndex = 12
        Me.tsControlPanel.Text = "ToolStrip"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator4.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator2.Visible = False
        '
        'cmsControlPanel
        '
        Me.cmsControlPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEnable, Me.tsmiProperties})
        Me.cmsControlPanel.Name = "cmsControlPanel"
        Me.cmsControlPanel.ShowImageMargin = False
        Me.cmsControlPanel.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiEnable
        '
        Me.tsmiEnable.Name = "tsmiEnable"
        Me.tsmiEnable.Size = New System.Drawing.Size(109, 22)
        Me.tsmiEnable.Text = "Enable"
        Me.tsmiEnable.Visible = False
        '
        'tsmiProperties
        '
        Me.tsmiProperties.Name = "tsmiProperties"
        Me.tsmiProperties.Size = New System.Drawing.Size(109, 22)
        Me.tsmiProperties.Text = "Properties"
        '
        'ugbDetails
        '
        Appearance333.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance333
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lbltsk)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblCP)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance334.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance334
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1022, 58)
        Me.ugbDetails.TabIndex = 671
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(148, 11)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(87, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "Panel"
        '
        'lbltsk
        '
        Me.lbltsk.AutoSize = True
        Me.lbltsk.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltsk.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbltsk.Location = New System.Drawing.Point(811, 25)
        Me.lbltsk.Name = "lbltsk"
        Me.lbltsk.Size = New System.Drawing.Size(0, 18)
        Me.lbltsk.TabIndex = 663
        '
        'lblCP
        '
        Me.lblCP.AutoSize = True
        Me.lblCP.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP.ForeColor = System.Drawing.Color.White
        Me.lblCP.Location = New System.Drawing.Point(39, 11)
        Me.lblCP.Name = "lblCP"
        Me.lblCP.Size = New System.Drawing.Size(113, 32)
        Me.lblCP.TabIndex = 664
        Me.lblCP.Text = "Control"
        '
        'cmsDMS
        '
        Me.cmsDMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsDMSEnabled, Me.tsmiDMSPro})
        Me.cmsDMS.Name = "cmsDMS"
        Me.cmsDMS.ShowImageMargin = False
        Me.cmsDMS.Size = New System.Drawing.Size(110, 48)
        '
        'cmsDMSEnabled
        '
        Me.cmsDMSEnabled.Name = "cmsDMSEnabled"
        Me.cmsDMSEnabled.Size = New System.Drawing.Size(109, 22)
        Me.cmsDMSEnabled.Text = "Enable"
        Me.cmsDMSEnabled.Visible = False
        '
        'tsmiDMSPro
        '
        Me.tsmiDMSPro.Name = "tsmiDMSPro"
        Me.tsmiDMSPro.Size = New System.Drawing.Size(109, 22)
        Me.tsmiDMSPro.Text = "Properties"
        '
        'cmsBackup
        '
        Me.cmsBackup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBkEnabled, Me.tsmiBkPro})
        Me.cmsBackup.Name = "cmsBackup"
        Me.cmsBackup.ShowImageMargin = False
        Me.cmsBackup.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiBkEnabled
        '
        Me.tsmiBkEnabled.Name = "tsmiBkEnabled"
        Me.tsmiBkEnabled.Size = New System.Drawing.Size(109, 22)
        Me.tsmiBkEnabled.Text = "Enable"
        '
        'tsmiBkPro
        '
        Me.tsmiBkPro.Enabled = False
        Me.tsmiBkPro.Name = "tsmiBkPro"
        Me.tsmiBkPro.Size = New System.Drawing.Size(109, 22)
        Me.tsmiBkPro.Text = "Properties"
        '
        'cmsDMSSettings
        '
        Me.cmsDMSSettings.BackColor = System.Drawing.Color.White
        Me.cmsDMSSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDMSSettProperties})
        Me.cmsDMSSettings.Name = "cmsDMSSettings"
        Me.cmsDMSSettings.ShowImageMargin = False
        Me.cmsDMSSettings.Size = New System.Drawing.Size(110, 26)
        '
        'tsmiDMSSettProperties
        '
        Me.tsmiDMSSettProperties.Name = "tsmiDMSSettProperties"
        Me.tsmiDMSSettProperties.Size = New System.Drawing.Size(109, 22)
        Me.tsmiDMSSettProperties.Text = "Properties"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = My.Resources.Resources.green_right
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = My.Resources.Resources.green_left
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'pcControlPanel
        '
        Me.pcControlPanel.ContextMenuStrip = Me.cmsControlPanel
        Me.pcControlPanel.Image = My.Resources.Resources.ftp
        Me.pcControlPanel.Location = New System.Drawing.Point(198, 121)
        Me.pcControlPanel.Name = "pcControlPanel"
        Me.pcControlPanel.Size = New System.Drawing.Size(107, 98)
        Me.pcControlPanel.TabIndex = 14
        Me.pcControlPanel.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pcControlPanel, "Attachment(S) Settings")
        Me.pcControlPanel.Visible = False
        '
        'pbDMS
        '
        Me.pbDMS.ContextMenuStrip = Me.cmsDMS
        Me.pbDMS.Image = My.Resources.Resources.projects_folder
        Me.pbDMS.Location = New System.Drawing.Point(346, 121)
        Me.pbDMS.Name = "pbDMS"
        Me.pbDMS.Size = New System.Drawing.Size(107, 98)
        Me.pbDMS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbDMS.TabIndex = 672
        Me.pbDMS.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbDMS, "Attachment Settings")
        Me.pbDMS.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelete.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pbDMSSettings
        '
        Me.pbDMSSettings.ContextMenuStrip = Me.cmsDMSSettings
        Me.pbDMSSettings.Image = My.Resources.Resources.dms
        Me.pbDMSSettings.Location = New System.Drawing.Point(45, 121)
        Me.pbDMSSettings.Name = "pbDMSSettings"
        Me.pbDMSSettings.Size = New System.Drawing.Size(107, 98)
        Me.pbDMSSettings.TabIndex = 675
        Me.pbDMSSettings.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbDMSSettings, "Document Management System Settings")
        '
        'pbBackupPath
        '
        Me.pbBackupPath.ContextMenuStrip = Me.cmsBackup
        Me.pbBackupPath.Image = My.Resources.Resources.backup_CP
        Me.pbBackupPath.Location = New System.Drawing.Point(494, 121)
        Me.pbBackupPath.Name = "pbBackupPath"
        Me.pbBackupPath.Size = New System.Drawing.Size(107, 98)
        Me.pbBackupPath.TabIndex = 674
        Me.pbBackupPath.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbBackupPath, "Backup path settings")
        '
        'frmControlPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.pcControlPanel)
        Me.Controls.Add(Me.pbDMS)
        Me.Controls.Add(Me.tsControlPanel)
        Me.Controls.Add(Me.pbDMSSettings)
        Me.Controls.Add(Me.pbBackupPath)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmControlPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control Panel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsControlPanel.ResumeLayout(False)
        Me.tsControlPanel.PerformLayout()
        Me.cmsControlPanel.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.cmsDMS.ResumeLayout(False)
        Me.cmsBackup.ResumeLayout(False)
        Me.cmsDMSSettings.ResumeLayout(False)
        CType(Me.pcControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDMSSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBackupPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsControlPanel As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pcControlPanel As System.Windows.Forms.PictureBox
    Friend WithEvents cmsControlPanel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lbltsk As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblCP As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As System.Windows.Forms.Label
    Friend WithEvents pbDMS As System.Windows.Forms.PictureBox
    Friend WithEvents cmsDMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsDMSEnabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDMSPro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbBackupPath As System.Windows.Forms.PictureBox
    Friend WithEvents cmsBackup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiBkEnabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBkPro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttControlPanel As System.Windows.Forms.ToolTip
    Friend WithEvents pbDMSSettings As System.Windows.Forms.PictureBox
    Friend WithEvents cmsDMSSettings As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiDMSSettProperties As System.Windows.Forms.ToolStripMenuItem

End Class
