<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeave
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
        Me.grdLeave = New System.Windows.Forms.DataGridView()
        Me.lblLeaveName = New System.Windows.Forms.Label()
        Me.txtLeaveName = New System.Windows.Forms.TextBox()
        Me.lblNoOfDays = New System.Windows.Forms.Label()
        Me.nudNoOfDays = New System.Windows.Forms.NumericUpDown()
        Me.chkNeedsApproval = New System.Windows.Forms.CheckBox()
        Me.chkIncludeHoliday = New System.Windows.Forms.CheckBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.epLeave = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.grdLeave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNoOfDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epLeave, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = "Leave"
        '
        'grdLeave
        '
        Me.grdLeave.AllowUserToAddRows = False
        Me.grdLeave.AllowUserToDeleteRows = False
        Me.grdLeave.AllowUserToResizeRows = False
        Me.grdLeave.BackgroundColor = System.Drawing.Color.White
        Me.grdLeave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLeave.MultiSelect = False
        Me.grdLeave.ReadOnly = True
        Me.grdLeave.RowHeadersVisible = False
        Me.grdLeave.RowTemplate.Height = 18
        Me.grdLeave.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeave.Location = New System.Drawing.Point(45, 110)
        Me.grdLeave.Name = "grdLeave"
        Me.grdLeave.Size = New System.Drawing.Size(560, 210)
        Me.grdLeave.TabIndex = 1
        '
        'lblLeaveName
        '
        Me.lblLeaveName.AutoSize = True
        Me.lblLeaveName.Location = New System.Drawing.Point(45, 338)
        Me.lblLeaveName.Name = "lblLeaveName"
        Me.lblLeaveName.TabIndex = 2
        Me.lblLeaveName.Text = "Leave Name *"
        '
        'txtLeaveName
        '
        Me.txtLeaveName.MaxLength = 100
        Me.txtLeaveName.Location = New System.Drawing.Point(180, 335)
        Me.txtLeaveName.Name = "txtLeaveName"
        Me.txtLeaveName.Size = New System.Drawing.Size(220, 21)
        Me.txtLeaveName.TabIndex = 3
        '
        'lblNoOfDays
        '
        Me.lblNoOfDays.AutoSize = True
        Me.lblNoOfDays.Location = New System.Drawing.Point(45, 366)
        Me.lblNoOfDays.Name = "lblNoOfDays"
        Me.lblNoOfDays.TabIndex = 4
        Me.lblNoOfDays.Text = "No of Days"
        '
        'nudNoOfDays
        '
        Me.nudNoOfDays.Maximum = New Decimal(New Integer() {366, 0, 0, 0})
        Me.nudNoOfDays.Location = New System.Drawing.Point(180, 363)
        Me.nudNoOfDays.Name = "nudNoOfDays"
        Me.nudNoOfDays.Size = New System.Drawing.Size(80, 21)
        Me.nudNoOfDays.TabIndex = 5
        '
        'chkNeedsApproval
        '
        Me.chkNeedsApproval.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNeedsApproval.UseVisualStyleBackColor = True
        Me.chkNeedsApproval.Location = New System.Drawing.Point(45, 390)
        Me.chkNeedsApproval.Name = "chkNeedsApproval"
        Me.chkNeedsApproval.Size = New System.Drawing.Size(149, 24)
        Me.chkNeedsApproval.TabIndex = 6
        Me.chkNeedsApproval.Text = "Needs Approval"
        '
        'chkIncludeHoliday
        '
        Me.chkIncludeHoliday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeHoliday.UseVisualStyleBackColor = True
        Me.chkIncludeHoliday.Location = New System.Drawing.Point(45, 416)
        Me.chkIncludeHoliday.Name = "chkIncludeHoliday"
        Me.chkIncludeHoliday.Size = New System.Drawing.Size(149, 24)
        Me.chkIncludeHoliday.TabIndex = 7
        Me.chkIncludeHoliday.Text = "Include Holiday"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(45, 448)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 8
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.MaxLength = 255
        Me.txtNotes.Location = New System.Drawing.Point(180, 445)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(220, 60)
        Me.txtNotes.TabIndex = 9
        '
        'chkIsActive
        '
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.UseVisualStyleBackColor = True
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Location = New System.Drawing.Point(45, 512)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(149, 24)
        Me.chkIsActive.TabIndex = 10
        Me.chkIsActive.Text = "Is Active"
        '
        'epLeave
        '
        Me.epLeave.ContainerControl = Me
        '
        'frmLeave
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.chkIncludeHoliday)
        Me.Controls.Add(Me.chkNeedsApproval)
        Me.Controls.Add(Me.nudNoOfDays)
        Me.Controls.Add(Me.lblNoOfDays)
        Me.Controls.Add(Me.txtLeaveName)
        Me.Controls.Add(Me.lblLeaveName)
        Me.Controls.Add(Me.grdLeave)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmLeave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdLeave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoOfDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epLeave, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents grdLeave As System.Windows.Forms.DataGridView
    Friend WithEvents lblLeaveName As System.Windows.Forms.Label
    Friend WithEvents txtLeaveName As System.Windows.Forms.TextBox
    Friend WithEvents lblNoOfDays As System.Windows.Forms.Label
    Friend WithEvents nudNoOfDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkNeedsApproval As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeHoliday As System.Windows.Forms.CheckBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents epLeave As System.Windows.Forms.ErrorProvider
End Class
