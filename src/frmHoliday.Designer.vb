<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHoliday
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
        Me.grdHoliday = New System.Windows.Forms.DataGridView()
        Me.lblHolidayName = New System.Windows.Forms.Label()
        Me.txtHolidayName = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.lblDates = New System.Windows.Forms.Label()
        Me.grdHolidayList = New System.Windows.Forms.DataGridView()
        Me.btnAddDate = New System.Windows.Forms.Button()
        Me.btnEditDate = New System.Windows.Forms.Button()
        Me.btnRemoveDate = New System.Windows.Forms.Button()
        Me.btnWeeklyOff = New System.Windows.Forms.Button()
        Me.lblEmployees = New System.Windows.Forms.Label()
        Me.grdEmployee = New System.Windows.Forms.DataGridView()
        Me.btnAddEmployee = New System.Windows.Forms.Button()
        Me.btnRemoveEmployee = New System.Windows.Forms.Button()
        Me.epHoliday = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.grdHoliday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdHolidayList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epHoliday, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = "Holiday"
        '
        'grdHoliday
        '
        Me.grdHoliday.AllowUserToAddRows = False
        Me.grdHoliday.AllowUserToDeleteRows = False
        Me.grdHoliday.AllowUserToResizeRows = False
        Me.grdHoliday.BackgroundColor = System.Drawing.Color.White
        Me.grdHoliday.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdHoliday.MultiSelect = False
        Me.grdHoliday.ReadOnly = True
        Me.grdHoliday.RowHeadersVisible = False
        Me.grdHoliday.RowTemplate.Height = 18
        Me.grdHoliday.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdHoliday.Location = New System.Drawing.Point(45, 110)
        Me.grdHoliday.Name = "grdHoliday"
        Me.grdHoliday.Size = New System.Drawing.Size(400, 210)
        Me.grdHoliday.TabIndex = 1
        '
        'lblHolidayName
        '
        Me.lblHolidayName.AutoSize = True
        Me.lblHolidayName.Location = New System.Drawing.Point(45, 338)
        Me.lblHolidayName.Name = "lblHolidayName"
        Me.lblHolidayName.TabIndex = 2
        Me.lblHolidayName.Text = "Holiday List Name *"
        '
        'txtHolidayName
        '
        Me.txtHolidayName.MaxLength = 255
        Me.txtHolidayName.Location = New System.Drawing.Point(180, 335)
        Me.txtHolidayName.Name = "txtHolidayName"
        Me.txtHolidayName.Size = New System.Drawing.Size(220, 21)
        Me.txtHolidayName.TabIndex = 3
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
        'chkIsActive
        '
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.UseVisualStyleBackColor = True
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Location = New System.Drawing.Point(45, 430)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(149, 24)
        Me.chkIsActive.TabIndex = 6
        Me.chkIsActive.Text = "Is Active"
        '
        'lblDates
        '
        Me.lblDates.AutoSize = True
        Me.lblDates.Location = New System.Drawing.Point(480, 110)
        Me.lblDates.Name = "lblDates"
        Me.lblDates.TabIndex = 7
        Me.lblDates.Text = "Holidays"
        '
        'grdHolidayList
        '
        Me.grdHolidayList.AllowUserToAddRows = False
        Me.grdHolidayList.AllowUserToDeleteRows = False
        Me.grdHolidayList.AllowUserToResizeRows = False
        Me.grdHolidayList.BackgroundColor = System.Drawing.Color.White
        Me.grdHolidayList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdHolidayList.MultiSelect = False
        Me.grdHolidayList.ReadOnly = True
        Me.grdHolidayList.RowHeadersVisible = False
        Me.grdHolidayList.RowTemplate.Height = 18
        Me.grdHolidayList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdHolidayList.Location = New System.Drawing.Point(480, 130)
        Me.grdHolidayList.Name = "grdHolidayList"
        Me.grdHolidayList.Size = New System.Drawing.Size(420, 190)
        Me.grdHolidayList.TabIndex = 8
        '
        'btnAddDate
        '
        Me.btnAddDate.UseVisualStyleBackColor = True
        Me.btnAddDate.Location = New System.Drawing.Point(480, 326)
        Me.btnAddDate.Name = "btnAddDate"
        Me.btnAddDate.Size = New System.Drawing.Size(75, 23)
        Me.btnAddDate.TabIndex = 9
        Me.btnAddDate.Text = "Add"
        '
        'btnEditDate
        '
        Me.btnEditDate.UseVisualStyleBackColor = True
        Me.btnEditDate.Location = New System.Drawing.Point(561, 326)
        Me.btnEditDate.Name = "btnEditDate"
        Me.btnEditDate.Size = New System.Drawing.Size(75, 23)
        Me.btnEditDate.TabIndex = 10
        Me.btnEditDate.Text = "Edit"
        '
        'btnRemoveDate
        '
        Me.btnRemoveDate.UseVisualStyleBackColor = True
        Me.btnRemoveDate.Location = New System.Drawing.Point(642, 326)
        Me.btnRemoveDate.Name = "btnRemoveDate"
        Me.btnRemoveDate.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveDate.TabIndex = 11
        Me.btnRemoveDate.Text = "Remove"
        '
        'btnWeeklyOff
        '
        Me.btnWeeklyOff.UseVisualStyleBackColor = True
        Me.btnWeeklyOff.Location = New System.Drawing.Point(723, 326)
        Me.btnWeeklyOff.Name = "btnWeeklyOff"
        Me.btnWeeklyOff.Size = New System.Drawing.Size(90, 23)
        Me.btnWeeklyOff.TabIndex = 12
        Me.btnWeeklyOff.Text = "Weekly Off"
        '
        'lblEmployees
        '
        Me.lblEmployees.AutoSize = True
        Me.lblEmployees.Location = New System.Drawing.Point(480, 362)
        Me.lblEmployees.Name = "lblEmployees"
        Me.lblEmployees.TabIndex = 13
        Me.lblEmployees.Text = "Employees"
        '
        'grdEmployee
        '
        Me.grdEmployee.AllowUserToAddRows = False
        Me.grdEmployee.AllowUserToDeleteRows = False
        Me.grdEmployee.AllowUserToResizeRows = False
        Me.grdEmployee.BackgroundColor = System.Drawing.Color.White
        Me.grdEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmployee.MultiSelect = False
        Me.grdEmployee.ReadOnly = True
        Me.grdEmployee.RowHeadersVisible = False
        Me.grdEmployee.RowTemplate.Height = 18
        Me.grdEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployee.Location = New System.Drawing.Point(480, 382)
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.Size = New System.Drawing.Size(420, 150)
        Me.grdEmployee.TabIndex = 14
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        Me.btnAddEmployee.Location = New System.Drawing.Point(480, 538)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(75, 23)
        Me.btnAddEmployee.TabIndex = 15
        Me.btnAddEmployee.Text = "Add"
        '
        'btnRemoveEmployee
        '
        Me.btnRemoveEmployee.UseVisualStyleBackColor = True
        Me.btnRemoveEmployee.Location = New System.Drawing.Point(561, 538)
        Me.btnRemoveEmployee.Name = "btnRemoveEmployee"
        Me.btnRemoveEmployee.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveEmployee.TabIndex = 16
        Me.btnRemoveEmployee.Text = "Remove"
        '
        'epHoliday
        '
        Me.epHoliday.ContainerControl = Me
        '
        'frmHoliday
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.btnRemoveEmployee)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Controls.Add(Me.grdEmployee)
        Me.Controls.Add(Me.lblEmployees)
        Me.Controls.Add(Me.btnWeeklyOff)
        Me.Controls.Add(Me.btnRemoveDate)
        Me.Controls.Add(Me.btnEditDate)
        Me.Controls.Add(Me.btnAddDate)
        Me.Controls.Add(Me.grdHolidayList)
        Me.Controls.Add(Me.lblDates)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtHolidayName)
        Me.Controls.Add(Me.lblHolidayName)
        Me.Controls.Add(Me.grdHoliday)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmHoliday"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Holiday"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdHoliday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdHolidayList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epHoliday, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents grdHoliday As System.Windows.Forms.DataGridView
    Friend WithEvents lblHolidayName As System.Windows.Forms.Label
    Friend WithEvents txtHolidayName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblDates As System.Windows.Forms.Label
    Friend WithEvents grdHolidayList As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddDate As System.Windows.Forms.Button
    Friend WithEvents btnEditDate As System.Windows.Forms.Button
    Friend WithEvents btnRemoveDate As System.Windows.Forms.Button
    Friend WithEvents btnWeeklyOff As System.Windows.Forms.Button
    Friend WithEvents lblEmployees As System.Windows.Forms.Label
    Friend WithEvents grdEmployee As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents btnRemoveEmployee As System.Windows.Forms.Button
    Friend WithEvents epHoliday As System.Windows.Forms.ErrorProvider
End Class
