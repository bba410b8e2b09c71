<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOTReason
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
        Me.tsOTReason = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnRefRsnList = New System.Windows.Forms.Button
        Me.btnParameter = New System.Windows.Forms.Button
        Me.cboOTReason = New System.Windows.Forms.ComboBox
        Me.lblOTReason = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.ttOTReason = New System.Windows.Forms.ToolTip(Me.components)
        Me.epOTReason = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblOtHrs = New System.Windows.Forms.Label
        Me.lblTimeSpent = New System.Windows.Forms.Label
        Me.txtHrsSpent = New System.Windows.Forms.TextBox
        Me.tsOTReason.SuspendLayout()
        CType(Me.epOTReason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsOTReason
        '
        Me.tsOTReason.BackColor = System.Drawing.Color.White
        Me.tsOTReason.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssSave, Me.btnClose})
        Me.tsOTReason.Location = New System.Drawing.Point(0, 0)
        Me.tsOTReason.Name = "tsOTReason"
        Me.tsOTReason.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsOTReason.Size = New System.Drawing.Size(328, 36)
        Me.tsOTReason.TabIndex = 21
        Me.tsOTReason.Text = "ToolStrip"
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
        Me.tssSave.Size = New System.Drawing.Size(6, 25)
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
        'btnRefRsnList
        '
        Me.btnRefRsnList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefRsnList.Location = New System.Drawing.Point(296, 104)
        Me.btnRefRsnList.Name = "btnRefRsnList"
        Me.btnRefRsnList.Size = New System.Drawing.Size(22, 22)
        Me.btnRefRsnList.TabIndex = 27
        Me.btnRefRsnList.Text = "R"
        Me.ttOTReason.SetToolTip(Me.btnRefRsnList, "Refresh Reason List")
        Me.btnRefRsnList.UseVisualStyleBackColor = True
        '
        'btnParameter
        '
        Me.btnParameter.Location = New System.Drawing.Point(268, 104)
        Me.btnParameter.Name = "btnParameter"
        Me.btnParameter.Size = New System.Drawing.Size(22, 22)
        Me.btnParameter.TabIndex = 26
        Me.btnParameter.Text = "+"
        Me.ttOTReason.SetToolTip(Me.btnParameter, "Go to Parameter master")
        Me.btnParameter.UseVisualStyleBackColor = True
        '
        'cboOTReason
        '
        Me.cboOTReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOTReason.FormattingEnabled = True
        Me.cboOTReason.Location = New System.Drawing.Point(78, 106)
        Me.cboOTReason.Name = "cboOTReason"
        Me.cboOTReason.Size = New System.Drawing.Size(169, 21)
        Me.cboOTReason.TabIndex = 24
        '
        'lblOTReason
        '
        Me.lblOTReason.AutoSize = True
        Me.lblOTReason.Location = New System.Drawing.Point(12, 109)
        Me.lblOTReason.Name = "lblOTReason"
        Me.lblOTReason.Size = New System.Drawing.Size(52, 13)
        Me.lblOTReason.TabIndex = 25
        Me.lblOTReason.Text = "Reason *"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(78, 133)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(169, 84)
        Me.txtDescription.TabIndex = 28
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 136)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 29
        Me.lblDescription.Text = "Description"
        '
        'epOTReason
        '
        Me.epOTReason.ContainerControl = Me
        '
        'lblOtHrs
        '
        Me.lblOtHrs.AutoSize = True
        Me.lblOtHrs.Location = New System.Drawing.Point(12, 55)
        Me.lblOtHrs.Name = "lblOtHrs"
        Me.lblOtHrs.Size = New System.Drawing.Size(50, 13)
        Me.lblOtHrs.TabIndex = 30
        Me.lblOtHrs.Text = "OT Hrs : "
        '
        'lblTimeSpent
        '
        Me.lblTimeSpent.AutoSize = True
        Me.lblTimeSpent.Location = New System.Drawing.Point(12, 82)
        Me.lblTimeSpent.Name = "lblTimeSpent"
        Me.lblTimeSpent.Size = New System.Drawing.Size(62, 13)
        Me.lblTimeSpent.TabIndex = 31
        Me.lblTimeSpent.Text = "Hrs spent *"
        '
        'txtHrsSpent
        '
        Me.txtHrsSpent.Location = New System.Drawing.Point(78, 79)
        Me.txtHrsSpent.MaxLength = 10
        Me.txtHrsSpent.Name = "txtHrsSpent"
        Me.txtHrsSpent.Size = New System.Drawing.Size(169, 21)
        Me.txtHrsSpent.TabIndex = 32
        '
        'frmOTReason
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(328, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtHrsSpent)
        Me.Controls.Add(Me.lblTimeSpent)
        Me.Controls.Add(Me.lblOtHrs)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.btnRefRsnList)
        Me.Controls.Add(Me.btnParameter)
        Me.Controls.Add(Me.cboOTReason)
        Me.Controls.Add(Me.lblOTReason)
        Me.Controls.Add(Me.tsOTReason)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOTReason"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OT Reason"
        Me.tsOTReason.ResumeLayout(False)
        Me.tsOTReason.PerformLayout()
        CType(Me.epOTReason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsOTReason As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefRsnList As System.Windows.Forms.Button
    Friend WithEvents btnParameter As System.Windows.Forms.Button
    Friend WithEvents cboOTReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblOTReason As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents ttOTReason As System.Windows.Forms.ToolTip
    Friend WithEvents epOTReason As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblOtHrs As System.Windows.Forms.Label
    Friend WithEvents lblTimeSpent As System.Windows.Forms.Label
    Friend WithEvents txtHrsSpent As System.Windows.Forms.TextBox
End Class
