<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmForgotTimesheetRequest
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
        Me.tsForgotTimesheet = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.lblForgotTimesheet = New System.Windows.Forms.Label
        Me.grdForgotTimesheet = New System.Windows.Forms.DataGridView
        Me.lblTimesheetDate = New System.Windows.Forms.Label
        Me.dtpTimesheetDate = New System.Windows.Forms.DateTimePicker
        Me.lblReason = New System.Windows.Forms.Label
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.epForgotTimesheet = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsForgotTimesheet.SuspendLayout()
        CType(Me.grdForgotTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsForgotTimesheet
        '
        Me.tsForgotTimesheet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnDelete, Me.tssDelete, Me.btnClose})
        Me.tsForgotTimesheet.Location = New System.Drawing.Point(0, 0)
        Me.tsForgotTimesheet.Name = "tsForgotTimesheet"
        Me.tsForgotTimesheet.Size = New System.Drawing.Size(640, 36)
        Me.tsForgotTimesheet.TabIndex = 10
        Me.tsForgotTimesheet.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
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
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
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
        'lblForgotTimesheet
        '
        Me.lblForgotTimesheet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForgotTimesheet.Location = New System.Drawing.Point(24, 48)
        Me.lblForgotTimesheet.Name = "lblForgotTimesheet"
        Me.lblForgotTimesheet.Size = New System.Drawing.Size(590, 19)
        Me.lblForgotTimesheet.TabIndex = 11
        Me.lblForgotTimesheet.Text = "Forgot Timesheet Request"
        '
        'grdForgotTimesheet
        '
        Me.grdForgotTimesheet.AllowUserToAddRows = False
        Me.grdForgotTimesheet.AllowUserToDeleteRows = False
        Me.grdForgotTimesheet.AllowUserToResizeRows = False
        Me.grdForgotTimesheet.BackgroundColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grdForgotTimesheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdForgotTimesheet.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdForgotTimesheet.Location = New System.Drawing.Point(24, 70)
        Me.grdForgotTimesheet.MultiSelect = False
        Me.grdForgotTimesheet.Name = "grdForgotTimesheet"
        Me.grdForgotTimesheet.ReadOnly = True
        Me.grdForgotTimesheet.RowHeadersVisible = False
        Me.grdForgotTimesheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdForgotTimesheet.Size = New System.Drawing.Size(590, 200)
        Me.grdForgotTimesheet.TabIndex = 12
        Me.grdForgotTimesheet.TabStop = False
        '
        'lblTimesheetDate
        '
        Me.lblTimesheetDate.AutoSize = True
        Me.lblTimesheetDate.Location = New System.Drawing.Point(24, 290)
        Me.lblTimesheetDate.Name = "lblTimesheetDate"
        Me.lblTimesheetDate.Size = New System.Drawing.Size(82, 13)
        Me.lblTimesheetDate.TabIndex = 13
        Me.lblTimesheetDate.Text = "Timesheet Date"
        '
        'dtpTimesheetDate
        '
        Me.dtpTimesheetDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTimesheetDate.Location = New System.Drawing.Point(120, 286)
        Me.dtpTimesheetDate.Name = "dtpTimesheetDate"
        Me.dtpTimesheetDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpTimesheetDate.TabIndex = 0
        '
        'lblReason
        '
        Me.lblReason.AutoSize = True
        Me.lblReason.Location = New System.Drawing.Point(24, 322)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(43, 13)
        Me.lblReason.TabIndex = 14
        Me.lblReason.Text = "Reason"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(120, 319)
        Me.txtReason.MaxLength = 255
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(494, 60)
        Me.txtReason.TabIndex = 1
        '
        'epForgotTimesheet
        '
        Me.epForgotTimesheet.ContainerControl = Me
        '
        'frmForgotTimesheetRequest
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.dtpTimesheetDate)
        Me.Controls.Add(Me.lblTimesheetDate)
        Me.Controls.Add(Me.grdForgotTimesheet)
        Me.Controls.Add(Me.lblForgotTimesheet)
        Me.Controls.Add(Me.tsForgotTimesheet)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmForgotTimesheetRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forgot Timesheet"
        Me.tsForgotTimesheet.ResumeLayout(False)
        Me.tsForgotTimesheet.PerformLayout()
        CType(Me.grdForgotTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsForgotTimesheet As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblForgotTimesheet As System.Windows.Forms.Label
    Friend WithEvents grdForgotTimesheet As System.Windows.Forms.DataGridView
    Friend WithEvents lblTimesheetDate As System.Windows.Forms.Label
    Friend WithEvents dtpTimesheetDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents epForgotTimesheet As System.Windows.Forms.ErrorProvider
End Class
