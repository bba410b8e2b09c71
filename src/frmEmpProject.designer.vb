<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpProject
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
        Me.cboEmpProject = New System.Windows.Forms.ComboBox
        Me.lblEmpProject = New System.Windows.Forms.Label
        Me.epEmpProject = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnProject = New System.Windows.Forms.Button
        Me.ttEmpProject = New System.Windows.Forms.ToolTip(Me.components)
        Me.clbEmpProject = New System.Windows.Forms.CheckedListBox
        CType(Me.epEmpProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboEmpProject
        '
        Me.cboEmpProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpProject.FormattingEnabled = True
        Me.cboEmpProject.Location = New System.Drawing.Point(71, 285)
        Me.cboEmpProject.Name = "cboEmpProject"
        Me.cboEmpProject.Size = New System.Drawing.Size(208, 21)
        Me.cboEmpProject.TabIndex = 0
        Me.cboEmpProject.Visible = False
        '
        'lblEmpProject
        '
        Me.lblEmpProject.AutoSize = True
        Me.lblEmpProject.Location = New System.Drawing.Point(15, 288)
        Me.lblEmpProject.Name = "lblEmpProject"
        Me.lblEmpProject.Size = New System.Drawing.Size(50, 13)
        Me.lblEmpProject.TabIndex = 1
        Me.lblEmpProject.Text = "Project *"
        Me.lblEmpProject.Visible = False
        '
        'epEmpProject
        '
        Me.epEmpProject.ContainerControl = Me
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
        Me.btnRefresh.Location = New System.Drawing.Point(86, 312)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(22, 22)
        Me.btnRefresh.TabIndex = 29
        Me.btnRefresh.Text = "R"
        Me.ttEmpProject.SetToolTip(Me.btnRefresh, "Refresh Project List")
        Me.btnRefresh.UseVisualStyleBackColor = False
        Me.btnRefresh.Visible = False
        '
        'btnProject
        '
        Me.btnProject.BackColor = System.Drawing.Color.Transparent
        Me.btnProject.Location = New System.Drawing.Point(58, 312)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(22, 22)
        Me.btnProject.TabIndex = 28
        Me.btnProject.Text = "+"
        Me.ttEmpProject.SetToolTip(Me.btnProject, "Go to Project Master")
        Me.btnProject.UseVisualStyleBackColor = False
        Me.btnProject.Visible = False
        '
        'clbEmpProject
        '
        Me.clbEmpProject.CheckOnClick = True
        Me.clbEmpProject.ForeColor = System.Drawing.Color.Black
        Me.clbEmpProject.FormattingEnabled = True
        Me.clbEmpProject.Location = New System.Drawing.Point(18, 50)
        Me.clbEmpProject.Name = "clbEmpProject"
        Me.clbEmpProject.ScrollAlwaysVisible = True
        Me.clbEmpProject.Size = New System.Drawing.Size(319, 212)
        Me.clbEmpProject.TabIndex = 30
        '
        'frmEmpProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(359, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.clbEmpProject)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnProject)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblEmpProject)
        Me.Controls.Add(Me.cboEmpProject)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmpProject"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project"
        CType(Me.epEmpProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboEmpProject As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmpProject As System.Windows.Forms.Label
    Friend WithEvents epEmpProject As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnProject As System.Windows.Forms.Button
    Friend WithEvents ttEmpProject As System.Windows.Forms.ToolTip
    Friend WithEvents clbEmpProject As System.Windows.Forms.CheckedListBox
End Class
