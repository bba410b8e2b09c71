<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpTask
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
        Me.components = New System.ComponentModel.Container()
        Me.lblEmpTask = New System.Windows.Forms.Label()
        Me.cboEmpTask = New System.Windows.Forms.ComboBox()
        Me.epEmpTask = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnTask = New System.Windows.Forms.Button()
        Me.ttEmpTask = New System.Windows.Forms.ToolTip(Me.components)
        Me.clbEmpTask = New System.Windows.Forms.CheckedListBox()
        CType(Me.epEmpTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEmpTask
        '
        Me.lblEmpTask.AutoSize = True
        Me.lblEmpTask.Location = New System.Drawing.Point(30, 292)
        Me.lblEmpTask.Name = "lblEmpTask"
        Me.lblEmpTask.Size = New System.Drawing.Size(38, 13)
        Me.lblEmpTask.TabIndex = 5
        Me.lblEmpTask.Text = "Task *"
        Me.lblEmpTask.Visible = False
        '
        'cboEmpTask
        '
        Me.cboEmpTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpTask.FormattingEnabled = True
        Me.cboEmpTask.Location = New System.Drawing.Point(72, 289)
        Me.cboEmpTask.Name = "cboEmpTask"
        Me.cboEmpTask.Size = New System.Drawing.Size(207, 21)
        Me.cboEmpTask.TabIndex = 4
        Me.cboEmpTask.Visible = False
        '
        'epEmpTask
        '
        Me.epEmpTask.ContainerControl = Me
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator4, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(359, 36)
        Me.TlStrip.TabIndex = 18
        Me.TlStrip.Text = "ToolStrip"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator4.Visible = False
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
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(99, 316)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(22, 22)
        Me.btnRefresh.TabIndex = 29
        Me.btnRefresh.Text = "R"
        Me.ttEmpTask.SetToolTip(Me.btnRefresh, "Refresh Task List")
        Me.btnRefresh.UseVisualStyleBackColor = False
        Me.btnRefresh.Visible = False
        '
        'btnTask
        '
        Me.btnTask.BackColor = System.Drawing.Color.Transparent
        Me.btnTask.Location = New System.Drawing.Point(72, 316)
        Me.btnTask.Name = "btnTask"
        Me.btnTask.Size = New System.Drawing.Size(22, 22)
        Me.btnTask.TabIndex = 28
        Me.btnTask.Text = "+"
        Me.ttEmpTask.SetToolTip(Me.btnTask, "Go to Task Master")
        Me.btnTask.UseVisualStyleBackColor = False
        Me.btnTask.Visible = False
        '
        'clbEmpTask
        '
        Me.clbEmpTask.CheckOnClick = True
        Me.clbEmpTask.ForeColor = System.Drawing.Color.Black
        Me.clbEmpTask.FormattingEnabled = True
        Me.clbEmpTask.Location = New System.Drawing.Point(18, 50)
        Me.clbEmpTask.Name = "clbEmpTask"
        Me.clbEmpTask.ScrollAlwaysVisible = True
        Me.clbEmpTask.Size = New System.Drawing.Size(319, 212)
        Me.clbEmpTask.TabIndex = 31
        '
        'frmEmpTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(359, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.clbEmpTask)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnTask)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblEmpTask)
        Me.Controls.Add(Me.cboEmpTask)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmpTask"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Task "
        CType(Me.epEmpTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEmpTask As System.Windows.Forms.Label
    Friend WithEvents cboEmpTask As System.Windows.Forms.ComboBox
    Friend WithEvents epEmpTask As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnTask As System.Windows.Forms.Button
    Friend WithEvents ttEmpTask As System.Windows.Forms.ToolTip
    Friend WithEvents clbEmpTask As System.Windows.Forms.CheckedListBox
End Class
