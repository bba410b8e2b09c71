<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeeLeave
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
        Me.tsEmpLeave = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.lblLeaves = New System.Windows.Forms.Label
        Me.lblNoOfDays = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnLeave = New System.Windows.Forms.Button
        Me.cboEmpLeaves = New System.Windows.Forms.ComboBox
        Me.txtNoOfDays = New System.Windows.Forms.TextBox
        Me.epEmpLeave = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtLeave = New System.Windows.Forms.TextBox
        Me.tsEmpLeave.SuspendLayout()
        CType(Me.epEmpLeave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsEmpLeave
        '
        Me.tsEmpLeave.BackColor = System.Drawing.Color.White
        Me.tsEmpLeave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssSave, Me.btnClose})
        Me.tsEmpLeave.Location = New System.Drawing.Point(0, 0)
        Me.tsEmpLeave.Name = "tsEmpLeave"
        Me.tsEmpLeave.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsEmpLeave.Size = New System.Drawing.Size(320, 36)
        Me.tsEmpLeave.TabIndex = 20
        Me.tsEmpLeave.Text = "ToolStrip"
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
        'lblLeaves
        '
        Me.lblLeaves.AutoSize = True
        Me.lblLeaves.Location = New System.Drawing.Point(12, 58)
        Me.lblLeaves.Name = "lblLeaves"
        Me.lblLeaves.Size = New System.Drawing.Size(50, 13)
        Me.lblLeaves.TabIndex = 21
        Me.lblLeaves.Text = "Leaves *"
        '
        'lblNoOfDays
        '
        Me.lblNoOfDays.AutoSize = True
        Me.lblNoOfDays.Location = New System.Drawing.Point(12, 88)
        Me.lblNoOfDays.Name = "lblNoOfDays"
        Me.lblNoOfDays.Size = New System.Drawing.Size(64, 13)
        Me.lblNoOfDays.TabIndex = 22
        Me.lblNoOfDays.Text = "No. of Days"
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(309, 123)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(22, 22)
        Me.btnRefresh.TabIndex = 32
        Me.btnRefresh.Text = "R"
        Me.btnRefresh.UseVisualStyleBackColor = False
        Me.btnRefresh.Visible = False
        '
        'btnLeave
        '
        Me.btnLeave.BackColor = System.Drawing.Color.Transparent
        Me.btnLeave.Location = New System.Drawing.Point(281, 123)
        Me.btnLeave.Name = "btnLeave"
        Me.btnLeave.Size = New System.Drawing.Size(22, 22)
        Me.btnLeave.TabIndex = 31
        Me.btnLeave.Text = "+"
        Me.btnLeave.UseVisualStyleBackColor = False
        Me.btnLeave.Visible = False
        '
        'cboEmpLeaves
        '
        Me.cboEmpLeaves.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpLeaves.ForeColor = System.Drawing.Color.Black
        Me.cboEmpLeaves.FormattingEnabled = True
        Me.cboEmpLeaves.Location = New System.Drawing.Point(59, 118)
        Me.cboEmpLeaves.Name = "cboEmpLeaves"
        Me.cboEmpLeaves.Size = New System.Drawing.Size(208, 21)
        Me.cboEmpLeaves.TabIndex = 30
        Me.cboEmpLeaves.Visible = False
        '
        'txtNoOfDays
        '
        Me.txtNoOfDays.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfDays.Location = New System.Drawing.Point(87, 85)
        Me.txtNoOfDays.MaxLength = 9
        Me.txtNoOfDays.Name = "txtNoOfDays"
        Me.txtNoOfDays.Size = New System.Drawing.Size(208, 21)
        Me.txtNoOfDays.TabIndex = 33
        '
        'epEmpLeave
        '
        Me.epEmpLeave.ContainerControl = Me
        '
        'txtLeave
        '
        Me.txtLeave.ForeColor = System.Drawing.Color.Black
        Me.txtLeave.Location = New System.Drawing.Point(87, 55)
        Me.txtLeave.MaxLength = 50
        Me.txtLeave.Name = "txtLeave"
        Me.txtLeave.ReadOnly = True
        Me.txtLeave.Size = New System.Drawing.Size(208, 21)
        Me.txtLeave.TabIndex = 34
        '
        'frmEmployeeLeave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 131)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtLeave)
        Me.Controls.Add(Me.txtNoOfDays)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnLeave)
        Me.Controls.Add(Me.cboEmpLeaves)
        Me.Controls.Add(Me.lblNoOfDays)
        Me.Controls.Add(Me.lblLeaves)
        Me.Controls.Add(Me.tsEmpLeave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployeeLeave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave"
        Me.tsEmpLeave.ResumeLayout(False)
        Me.tsEmpLeave.PerformLayout()
        CType(Me.epEmpLeave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsEmpLeave As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblLeaves As System.Windows.Forms.Label
    Friend WithEvents lblNoOfDays As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnLeave As System.Windows.Forms.Button
    Friend WithEvents cboEmpLeaves As System.Windows.Forms.ComboBox
    Friend WithEvents txtNoOfDays As System.Windows.Forms.TextBox
    Friend WithEvents epEmpLeave As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtLeave As System.Windows.Forms.TextBox
End Class
