<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExpenseDetails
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
        Me.tsExpDetails = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.btnRefExpType = New System.Windows.Forms.Button
        Me.btnAddExpType = New System.Windows.Forms.Button
        Me.cboExpType = New System.Windows.Forms.ComboBox
        Me.lblExpType = New System.Windows.Forms.Label
        Me.ttExpDetails = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtExpAmount = New System.Windows.Forms.TextBox
        Me.epExpDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsExpDetails.SuspendLayout()
        CType(Me.epExpDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsExpDetails
        '
        Me.tsExpDetails.BackColor = System.Drawing.Color.White
        Me.tsExpDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsExpDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsExpDetails.Name = "tsExpDetails"
        Me.tsExpDetails.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsExpDetails.Size = New System.Drawing.Size(359, 36)
        Me.tsExpDetails.TabIndex = 19
        Me.tsExpDetails.Text = "ToolStrip"
        '
        'tsbSave
        '
        Me.tsbSave.Image = Global.TimeTracker.My.Resources.Resources.ok
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(25, 33)
        Me.tsbSave.Text = "OK"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = Global.TimeTracker.My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnRefExpType
        '
        Me.btnRefExpType.BackColor = System.Drawing.Color.Transparent
        Me.btnRefExpType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefExpType.Location = New System.Drawing.Point(330, 53)
        Me.btnRefExpType.Name = "btnRefExpType"
        Me.btnRefExpType.Size = New System.Drawing.Size(22, 22)
        Me.btnRefExpType.TabIndex = 27
        Me.btnRefExpType.TabStop = False
        Me.btnRefExpType.Text = "R"
        Me.ttExpDetails.SetToolTip(Me.btnRefExpType, "Refresh Expense Type List")
        Me.btnRefExpType.UseVisualStyleBackColor = False
        '
        'btnAddExpType
        '
        Me.btnAddExpType.BackColor = System.Drawing.Color.Transparent
        Me.btnAddExpType.Location = New System.Drawing.Point(302, 53)
        Me.btnAddExpType.Name = "btnAddExpType"
        Me.btnAddExpType.Size = New System.Drawing.Size(22, 22)
        Me.btnAddExpType.TabIndex = 26
        Me.btnAddExpType.TabStop = False
        Me.btnAddExpType.Text = "+"
        Me.ttExpDetails.SetToolTip(Me.btnAddExpType, "Go to Parameter Master")
        Me.btnAddExpType.UseVisualStyleBackColor = False
        '
        'cboExpType
        '
        Me.cboExpType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpType.FormattingEnabled = True
        Me.cboExpType.Location = New System.Drawing.Point(104, 55)
        Me.cboExpType.Name = "cboExpType"
        Me.cboExpType.Size = New System.Drawing.Size(182, 21)
        Me.cboExpType.TabIndex = 1
        '
        'lblExpType
        '
        Me.lblExpType.AutoSize = True
        Me.lblExpType.Location = New System.Drawing.Point(14, 58)
        Me.lblExpType.Name = "lblExpType"
        Me.lblExpType.Size = New System.Drawing.Size(84, 13)
        Me.lblExpType.TabIndex = 25
        Me.lblExpType.Text = "Expense Type *"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(104, 109)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(182, 65)
        Me.txtDescription.TabIndex = 3
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(14, 112)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 29
        Me.lblDescription.Text = "Description"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(14, 85)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(53, 13)
        Me.lblAmount.TabIndex = 30
        Me.lblAmount.Text = "Amount *"
        '
        'txtExpAmount
        '
        Me.txtExpAmount.Location = New System.Drawing.Point(104, 82)
        Me.txtExpAmount.MaxLength = 10
        Me.txtExpAmount.Name = "txtExpAmount"
        Me.txtExpAmount.Size = New System.Drawing.Size(182, 21)
        Me.txtExpAmount.TabIndex = 2
        '
        'epExpDetails
        '
        Me.epExpDetails.ContainerControl = Me
        '
        'frmExpenseDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(359, 199)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtExpAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.btnRefExpType)
        Me.Controls.Add(Me.btnAddExpType)
        Me.Controls.Add(Me.cboExpType)
        Me.Controls.Add(Me.lblExpType)
        Me.Controls.Add(Me.tsExpDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExpenseDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expense Details"
        Me.tsExpDetails.ResumeLayout(False)
        Me.tsExpDetails.PerformLayout()
        CType(Me.epExpDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsExpDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefExpType As System.Windows.Forms.Button
    Friend WithEvents btnAddExpType As System.Windows.Forms.Button
    Friend WithEvents cboExpType As System.Windows.Forms.ComboBox
    Friend WithEvents lblExpType As System.Windows.Forms.Label
    Friend WithEvents ttExpDetails As System.Windows.Forms.ToolTip
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtExpAmount As System.Windows.Forms.TextBox
    Friend WithEvents epExpDetails As System.Windows.Forms.ErrorProvider
End Class
