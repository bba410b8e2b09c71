<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdhEmployee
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
        Me.components = New System.ComponentModel.Container
        Me.lblAhcEmployee = New System.Windows.Forms.Label
        Me.cboAhcEmployee = New System.Windows.Forms.ComboBox
        Me.epAdhEmployee = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnEmployee = New System.Windows.Forms.Button
        Me.ttAdhEmployee = New System.Windows.Forms.ToolTip(Me.components)
        Me.clbAdhEmployee = New System.Windows.Forms.CheckedListBox
        CType(Me.epAdhEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAhcEmployee
        '
        Me.lblAhcEmployee.AutoSize = True
        Me.lblAhcEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblAhcEmployee.Location = New System.Drawing.Point(15, 272)
        Me.lblAhcEmployee.Name = "lblAhcEmployee"
        Me.lblAhcEmployee.Size = New System.Drawing.Size(62, 13)
        Me.lblAhcEmployee.TabIndex = 5
        Me.lblAhcEmployee.Text = "Employee *"
        Me.lblAhcEmployee.Visible = False
        '
        'cboAhcEmployee
        '
        Me.cboAhcEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAhcEmployee.FormattingEnabled = True
        Me.cboAhcEmployee.Location = New System.Drawing.Point(77, 269)
        Me.cboAhcEmployee.Name = "cboAhcEmployee"
        Me.cboAhcEmployee.Size = New System.Drawing.Size(193, 21)
        Me.cboAhcEmployee.TabIndex = 4
        Me.cboAhcEmployee.Visible = False
        '
        'epAdhEmployee
        '
        Me.epAdhEmployee.ContainerControl = Me
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator4, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(359, 36)
        Me.TlStrip.TabIndex = 15
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.TimeTracker.My.Resources.Resources.ok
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
        Me.btnClose.Image = Global.TimeTracker.My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(105, 282)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(22, 22)
        Me.btnRefresh.TabIndex = 25
        Me.btnRefresh.Text = "R"
        Me.ttAdhEmployee.SetToolTip(Me.btnRefresh, "Refresh Employee List")
        Me.btnRefresh.UseVisualStyleBackColor = True
        Me.btnRefresh.Visible = False
        '
        'btnEmployee
        '
        Me.btnEmployee.Location = New System.Drawing.Point(77, 282)
        Me.btnEmployee.Name = "btnEmployee"
        Me.btnEmployee.Size = New System.Drawing.Size(22, 22)
        Me.btnEmployee.TabIndex = 24
        Me.btnEmployee.Text = "+"
        Me.ttAdhEmployee.SetToolTip(Me.btnEmployee, "Go to Employee Master")
        Me.btnEmployee.UseVisualStyleBackColor = True
        Me.btnEmployee.Visible = False
        '
        'clbAdhEmployee
        '
        Me.clbAdhEmployee.CheckOnClick = True
        Me.clbAdhEmployee.ForeColor = System.Drawing.Color.Black
        Me.clbAdhEmployee.FormattingEnabled = True
        Me.clbAdhEmployee.Location = New System.Drawing.Point(18, 50)
        Me.clbAdhEmployee.Name = "clbAdhEmployee"
        Me.clbAdhEmployee.ScrollAlwaysVisible = True
        Me.clbAdhEmployee.Size = New System.Drawing.Size(319, 212)
        Me.clbAdhEmployee.TabIndex = 33
        '
        'frmAdhEmployee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(359, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.clbAdhEmployee)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnEmployee)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblAhcEmployee)
        Me.Controls.Add(Me.cboAhcEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdhEmployee"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adhoc Employee"
        CType(Me.epAdhEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAhcEmployee As System.Windows.Forms.Label
    Friend WithEvents cboAhcEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents epAdhEmployee As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnEmployee As System.Windows.Forms.Button
    Friend WithEvents ttAdhEmployee As System.Windows.Forms.ToolTip
    Friend WithEvents clbAdhEmployee As System.Windows.Forms.CheckedListBox
End Class
