<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTask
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdTask = New System.Windows.Forms.DataGridView()
        Me.lblTaskName = New System.Windows.Forms.Label()
        Me.txtTaskName = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.chkFwdCapture = New System.Windows.Forms.CheckBox()
        Me.chkIncludeInWrkHrs = New System.Windows.Forms.CheckBox()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.grdTeam = New System.Windows.Forms.DataGridView()
        Me.btnAddMember = New System.Windows.Forms.Button()
        Me.btnRemoveMember = New System.Windows.Forms.Button()
        Me.epTask = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.grdTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator3, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1022, 36)
        Me.TlStrip.TabIndex = 100
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(42, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(42, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.trash_bin
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 36)
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(42, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 36)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1022, 58)
        Me.pnlHeader.TabIndex = 101
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(39, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Task"
        '
        'grdTask
        '
        Me.grdTask.AllowUserToAddRows = False
        Me.grdTask.AllowUserToDeleteRows = False
        Me.grdTask.AllowUserToResizeRows = False
        Me.grdTask.BackgroundColor = System.Drawing.Color.White
        Me.grdTask.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTask.MultiSelect = False
        Me.grdTask.ReadOnly = True
        Me.grdTask.RowHeadersVisible = False
        Me.grdTask.RowTemplate.Height = 18
        Me.grdTask.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTask.Location = New System.Drawing.Point(45, 110)
        Me.grdTask.Name = "grdTask"
        Me.grdTask.Size = New System.Drawing.Size(560, 210)
        Me.grdTask.TabIndex = 1
        '
        'lblTaskName
        '
        Me.lblTaskName.AutoSize = True
        Me.lblTaskName.Location = New System.Drawing.Point(45, 338)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.TabIndex = 2
        Me.lblTaskName.Text = "Task Name *"
        '
        'txtTaskName
        '
        Me.txtTaskName.MaxLength = 100
        Me.txtTaskName.Location = New System.Drawing.Point(180, 335)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(220, 21)
        Me.txtTaskName.TabIndex = 3
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(45, 366)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Location = New System.Drawing.Point(180, 363)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(220, 60)
        Me.txtDescription.TabIndex = 5
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(45, 432)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 6
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.MaxLength = 255
        Me.txtNotes.Location = New System.Drawing.Point(180, 429)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(220, 60)
        Me.txtNotes.TabIndex = 7
        '
        'chkFwdCapture
        '
        Me.chkFwdCapture.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFwdCapture.UseVisualStyleBackColor = True
        Me.chkFwdCapture.Location = New System.Drawing.Point(45, 496)
        Me.chkFwdCapture.Name = "chkFwdCapture"
        Me.chkFwdCapture.Size = New System.Drawing.Size(149, 24)
        Me.chkFwdCapture.TabIndex = 8
        Me.chkFwdCapture.Text = "Forward Capture"
        '
        'chkIncludeInWrkHrs
        '
        Me.chkIncludeInWrkHrs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeInWrkHrs.UseVisualStyleBackColor = True
        Me.chkIncludeInWrkHrs.Checked = True
        Me.chkIncludeInWrkHrs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeInWrkHrs.Location = New System.Drawing.Point(45, 522)
        Me.chkIncludeInWrkHrs.Name = "chkIncludeInWrkHrs"
        Me.chkIncludeInWrkHrs.Size = New System.Drawing.Size(149, 24)
        Me.chkIncludeInWrkHrs.TabIndex = 9
        Me.chkIncludeInWrkHrs.Text = "Include in Work Hours"
        '
        'chkIsActive
        '
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.UseVisualStyleBackColor = True
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Location = New System.Drawing.Point(45, 548)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(149, 24)
        Me.chkIsActive.TabIndex = 10
        Me.chkIsActive.Text = "Is Active"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(640, 110)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.TabIndex = 11
        Me.lblTeam.Text = "Team Members"
        '
        'grdTeam
        '
        Me.grdTeam.AllowUserToAddRows = False
        Me.grdTeam.AllowUserToDeleteRows = False
        Me.grdTeam.AllowUserToResizeRows = False
        Me.grdTeam.BackgroundColor = System.Drawing.Color.White
        Me.grdTeam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTeam.MultiSelect = False
        Me.grdTeam.ReadOnly = True
        Me.grdTeam.RowHeadersVisible = False
        Me.grdTeam.RowTemplate.Height = 18
        Me.grdTeam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTeam.Location = New System.Drawing.Point(640, 130)
        Me.grdTeam.Name = "grdTeam"
        Me.grdTeam.Size = New System.Drawing.Size(300, 190)
        Me.grdTeam.TabIndex = 12
        '
        'btnAddMember
        '
        Me.btnAddMember.UseVisualStyleBackColor = True
        Me.btnAddMember.Location = New System.Drawing.Point(640, 326)
        Me.btnAddMember.Name = "btnAddMember"
        Me.btnAddMember.Size = New System.Drawing.Size(75, 23)
        Me.btnAddMember.TabIndex = 13
        Me.btnAddMember.Text = "Add"
        '
        'btnRemoveMember
        '
        Me.btnRemoveMember.UseVisualStyleBackColor = True
        Me.btnRemoveMember.Location = New System.Drawing.Point(721, 326)
        Me.btnRemoveMember.Name = "btnRemoveMember"
        Me.btnRemoveMember.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveMember.TabIndex = 14
        Me.btnRemoveMember.Text = "Remove"
        '
        'epTask
        '
        Me.epTask.ContainerControl = Me
        '
        'frmTask
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.btnRemoveMember)
        Me.Controls.Add(Me.btnAddMember)
        Me.Controls.Add(Me.grdTeam)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.chkIncludeInWrkHrs)
        Me.Controls.Add(Me.chkFwdCapture)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtTaskName)
        Me.Controls.Add(Me.lblTaskName)
        Me.Controls.Add(Me.grdTask)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Task"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grdTask As System.Windows.Forms.DataGridView
    Friend WithEvents lblTaskName As System.Windows.Forms.Label
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkFwdCapture As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeInWrkHrs As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents grdTeam As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddMember As System.Windows.Forms.Button
    Friend WithEvents btnRemoveMember As System.Windows.Forms.Button
    Friend WithEvents epTask As System.Windows.Forms.ErrorProvider
End Class
