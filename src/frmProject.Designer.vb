<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProject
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
        Me.grdProject = New System.Windows.Forms.DataGridView()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.txtProjectName = New System.Windows.Forms.TextBox()
        Me.lblProjectManager = New System.Windows.Forms.Label()
        Me.cboProjectManager = New System.Windows.Forms.ComboBox()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEstimatedHours = New System.Windows.Forms.Label()
        Me.nudEstimatedHours = New System.Windows.Forms.NumericUpDown()
        Me.lblEstimatedCost = New System.Windows.Forms.Label()
        Me.nudEstimatedCost = New System.Windows.Forms.NumericUpDown()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.grdTeam = New System.Windows.Forms.DataGridView()
        Me.btnAddMember = New System.Windows.Forms.Button()
        Me.btnRemoveMember = New System.Windows.Forms.Button()
        Me.epProject = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.grdProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEstimatedHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEstimatedCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epProject, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = "Project"
        '
        'grdProject
        '
        Me.grdProject.AllowUserToAddRows = False
        Me.grdProject.AllowUserToDeleteRows = False
        Me.grdProject.AllowUserToResizeRows = False
        Me.grdProject.BackgroundColor = System.Drawing.Color.White
        Me.grdProject.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProject.MultiSelect = False
        Me.grdProject.ReadOnly = True
        Me.grdProject.RowHeadersVisible = False
        Me.grdProject.RowTemplate.Height = 18
        Me.grdProject.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProject.Location = New System.Drawing.Point(45, 110)
        Me.grdProject.Name = "grdProject"
        Me.grdProject.Size = New System.Drawing.Size(560, 210)
        Me.grdProject.TabIndex = 1
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.Location = New System.Drawing.Point(45, 338)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.TabIndex = 2
        Me.lblProjectName.Text = "Project Name *"
        '
        'txtProjectName
        '
        Me.txtProjectName.MaxLength = 100
        Me.txtProjectName.Location = New System.Drawing.Point(180, 335)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(220, 21)
        Me.txtProjectName.TabIndex = 3
        '
        'lblProjectManager
        '
        Me.lblProjectManager.AutoSize = True
        Me.lblProjectManager.Location = New System.Drawing.Point(45, 366)
        Me.lblProjectManager.Name = "lblProjectManager"
        Me.lblProjectManager.TabIndex = 4
        Me.lblProjectManager.Text = "Project Manager *"
        '
        'cboProjectManager
        '
        Me.cboProjectManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProjectManager.FormattingEnabled = True
        Me.cboProjectManager.Location = New System.Drawing.Point(180, 363)
        Me.cboProjectManager.Name = "cboProjectManager"
        Me.cboProjectManager.Size = New System.Drawing.Size(220, 21)
        Me.cboProjectManager.TabIndex = 5
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(45, 394)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.TabIndex = 6
        Me.lblStartDate.Text = "Start Date *"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpStartDate.Location = New System.Drawing.Point(180, 391)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpStartDate.TabIndex = 7
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(45, 422)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.TabIndex = 8
        Me.lblEndDate.Text = "End Date"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEndDate.ShowCheckBox = True
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Location = New System.Drawing.Point(180, 419)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpEndDate.TabIndex = 9
        '
        'lblEstimatedHours
        '
        Me.lblEstimatedHours.AutoSize = True
        Me.lblEstimatedHours.Location = New System.Drawing.Point(45, 450)
        Me.lblEstimatedHours.Name = "lblEstimatedHours"
        Me.lblEstimatedHours.TabIndex = 10
        Me.lblEstimatedHours.Text = "Estimated Hours"
        '
        'nudEstimatedHours
        '
        Me.nudEstimatedHours.DecimalPlaces = 2
        Me.nudEstimatedHours.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudEstimatedHours.Location = New System.Drawing.Point(180, 447)
        Me.nudEstimatedHours.Name = "nudEstimatedHours"
        Me.nudEstimatedHours.Size = New System.Drawing.Size(120, 21)
        Me.nudEstimatedHours.TabIndex = 11
        '
        'lblEstimatedCost
        '
        Me.lblEstimatedCost.AutoSize = True
        Me.lblEstimatedCost.Location = New System.Drawing.Point(45, 478)
        Me.lblEstimatedCost.Name = "lblEstimatedCost"
        Me.lblEstimatedCost.TabIndex = 12
        Me.lblEstimatedCost.Text = "Estimated Cost"
        '
        'nudEstimatedCost
        '
        Me.nudEstimatedCost.DecimalPlaces = 2
        Me.nudEstimatedCost.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.nudEstimatedCost.Location = New System.Drawing.Point(180, 475)
        Me.nudEstimatedCost.Name = "nudEstimatedCost"
        Me.nudEstimatedCost.Size = New System.Drawing.Size(120, 21)
        Me.nudEstimatedCost.TabIndex = 13
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(45, 506)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 14
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Location = New System.Drawing.Point(180, 503)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(220, 60)
        Me.txtDescription.TabIndex = 15
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(45, 572)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 16
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.MaxLength = 255
        Me.txtNotes.Location = New System.Drawing.Point(180, 569)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(220, 60)
        Me.txtNotes.TabIndex = 17
        '
        'chkIsActive
        '
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.UseVisualStyleBackColor = True
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Location = New System.Drawing.Point(45, 636)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(149, 24)
        Me.chkIsActive.TabIndex = 18
        Me.chkIsActive.Text = "Is Active"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(640, 110)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.TabIndex = 19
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
        Me.grdTeam.TabIndex = 20
        '
        'btnAddMember
        '
        Me.btnAddMember.UseVisualStyleBackColor = True
        Me.btnAddMember.Location = New System.Drawing.Point(640, 326)
        Me.btnAddMember.Name = "btnAddMember"
        Me.btnAddMember.Size = New System.Drawing.Size(75, 23)
        Me.btnAddMember.TabIndex = 21
        Me.btnAddMember.Text = "Add"
        '
        'btnRemoveMember
        '
        Me.btnRemoveMember.UseVisualStyleBackColor = True
        Me.btnRemoveMember.Location = New System.Drawing.Point(721, 326)
        Me.btnRemoveMember.Name = "btnRemoveMember"
        Me.btnRemoveMember.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveMember.TabIndex = 22
        Me.btnRemoveMember.Text = "Remove"
        '
        'epProject
        '
        Me.epProject.ContainerControl = Me
        '
        'frmProject
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.btnRemoveMember)
        Me.Controls.Add(Me.btnAddMember)
        Me.Controls.Add(Me.grdTeam)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.nudEstimatedCost)
        Me.Controls.Add(Me.lblEstimatedCost)
        Me.Controls.Add(Me.nudEstimatedHours)
        Me.Controls.Add(Me.lblEstimatedHours)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.cboProjectManager)
        Me.Controls.Add(Me.lblProjectManager)
        Me.Controls.Add(Me.txtProjectName)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.grdProject)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEstimatedHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEstimatedCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epProject, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents grdProject As System.Windows.Forms.DataGridView
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents lblProjectManager As System.Windows.Forms.Label
    Friend WithEvents cboProjectManager As System.Windows.Forms.ComboBox
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEstimatedHours As System.Windows.Forms.Label
    Friend WithEvents nudEstimatedHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEstimatedCost As System.Windows.Forms.Label
    Friend WithEvents nudEstimatedCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents grdTeam As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddMember As System.Windows.Forms.Button
    Friend WithEvents btnRemoveMember As System.Windows.Forms.Button
    Friend WithEvents epProject As System.Windows.Forms.ErrorProvider
End Class
