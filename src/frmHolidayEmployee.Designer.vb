<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHolidayEmployee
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
        Me.btnRefreshEmp = New System.Windows.Forms.Button
        Me.btnAddEmployee = New System.Windows.Forms.Button
        Me.lblHolidayEmployee = New System.Windows.Forms.Label
        Me.cboHolidayEmployee = New System.Windows.Forms.ComboBox
        Me.tsHolidayEmployee = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.epHlEmp = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttHEmployee = New System.Windows.Forms.ToolTip(Me.components)
        Me.clbEmployee = New System.Windows.Forms.CheckedListBox
        Me.tsHolidayEmployee.SuspendLayout()
        CType(Me.epHlEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnRefreshEmp
        '
        Me.btnRefreshEmp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshEmp.Location = New System.Drawing.Point(140, 300)
        Me.btnRefreshEmp.Name = "btnRefreshEmp"
        Me.btnRefreshEmp.Size = New System.Drawing.Size(22, 22)
        Me.btnRefreshEmp.TabIndex = 33
        Me.btnRefreshEmp.Text = "R"
        Me.ttHEmployee.SetToolTip(Me.btnRefreshEmp, "Refresh employee list")
        Me.btnRefreshEmp.UseVisualStyleBackColor = True
        Me.btnRefreshEmp.Visible = False
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.Location = New System.Drawing.Point(112, 300)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(22, 22)
        Me.btnAddEmployee.TabIndex = 32
        Me.btnAddEmployee.Text = "+"
        Me.ttHEmployee.SetToolTip(Me.btnAddEmployee, "Go to employee")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        Me.btnAddEmployee.Visible = False
        '
        'lblHolidayEmployee
        '
        Me.lblHolidayEmployee.AutoSize = True
        Me.lblHolidayEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblHolidayEmployee.Location = New System.Drawing.Point(26, 267)
        Me.lblHolidayEmployee.Name = "lblHolidayEmployee"
        Me.lblHolidayEmployee.Size = New System.Drawing.Size(62, 13)
        Me.lblHolidayEmployee.TabIndex = 31
        Me.lblHolidayEmployee.Text = "Employee *"
        Me.lblHolidayEmployee.Visible = False
        '
        'cboHolidayEmployee
        '
        Me.cboHolidayEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHolidayEmployee.FormattingEnabled = True
        Me.cboHolidayEmployee.Location = New System.Drawing.Point(89, 264)
        Me.cboHolidayEmployee.Name = "cboHolidayEmployee"
        Me.cboHolidayEmployee.Size = New System.Drawing.Size(208, 21)
        Me.cboHolidayEmployee.TabIndex = 30
        Me.cboHolidayEmployee.Visible = False
        '
        'tsHolidayEmployee
        '
        Me.tsHolidayEmployee.BackColor = System.Drawing.Color.White
        Me.tsHolidayEmployee.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnDelete, Me.tssDelete, Me.btnClose})
        Me.tsHolidayEmployee.Location = New System.Drawing.Point(0, 0)
        Me.tsHolidayEmployee.Name = "tsHolidayEmployee"
        Me.tsHolidayEmployee.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsHolidayEmployee.Size = New System.Drawing.Size(359, 36)
        Me.tsHolidayEmployee.TabIndex = 34
        Me.tsHolidayEmployee.Text = "ToolStrip"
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
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.ok
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(25, 33)
        Me.btnSave.Text = "OK"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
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
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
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
        'epHlEmp
        '
        Me.epHlEmp.ContainerControl = Me
        '
        'clbEmployee
        '
        Me.clbEmployee.CheckOnClick = True
        Me.clbEmployee.ForeColor = System.Drawing.Color.Black
        Me.clbEmployee.FormattingEnabled = True
        Me.clbEmployee.Location = New System.Drawing.Point(18, 50)
        Me.clbEmployee.Name = "clbEmployee"
        Me.clbEmployee.ScrollAlwaysVisible = True
        Me.clbEmployee.Size = New System.Drawing.Size(319, 212)
        Me.clbEmployee.TabIndex = 35
        '
        'frmHolidayEmployee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(359, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.clbEmployee)
        Me.Controls.Add(Me.tsHolidayEmployee)
        Me.Controls.Add(Me.btnRefreshEmp)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Controls.Add(Me.lblHolidayEmployee)
        Me.Controls.Add(Me.cboHolidayEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHolidayEmployee"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee"
        Me.tsHolidayEmployee.ResumeLayout(False)
        Me.tsHolidayEmployee.PerformLayout()
        CType(Me.epHlEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRefreshEmp As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents lblHolidayEmployee As System.Windows.Forms.Label
    Friend WithEvents cboHolidayEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents tsHolidayEmployee As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epHlEmp As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttHEmployee As System.Windows.Forms.ToolTip
    Friend WithEvents clbEmployee As System.Windows.Forms.CheckedListBox
End Class
