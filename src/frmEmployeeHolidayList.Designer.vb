<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeeHolidayList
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
        Me.tsEmpHldList = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssOK = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.epHldEmp = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttEmpHld = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefHld = New System.Windows.Forms.Button
        Me.btnAddHld = New System.Windows.Forms.Button
        Me.lblEmpHldList = New System.Windows.Forms.Label
        Me.cboEmpHld = New System.Windows.Forms.ComboBox
        Me.tsEmpHldList.SuspendLayout()
        CType(Me.epHldEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsEmpHldList
        '
        Me.tsEmpHldList.BackColor = System.Drawing.Color.White
        Me.tsEmpHldList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssOK, Me.btnClose})
        Me.tsEmpHldList.Location = New System.Drawing.Point(0, 0)
        Me.tsEmpHldList.Name = "tsEmpHldList"
        Me.tsEmpHldList.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsEmpHldList.Size = New System.Drawing.Size(347, 36)
        Me.tsEmpHldList.TabIndex = 19
        Me.tsEmpHldList.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(25, 33)
        Me.btnSave.Text = "OK"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssOK
        '
        Me.tssOK.Name = "tssOK"
        Me.tssOK.Size = New System.Drawing.Size(6, 36)
        Me.tssOK.Visible = False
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
        'epHldEmp
        '
        Me.epHldEmp.ContainerControl = Me
        '
        'btnRefHld
        '
        Me.btnRefHld.BackColor = System.Drawing.Color.Transparent
        Me.btnRefHld.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefHld.Location = New System.Drawing.Point(313, 60)
        Me.btnRefHld.Name = "btnRefHld"
        Me.btnRefHld.Size = New System.Drawing.Size(22, 22)
        Me.btnRefHld.TabIndex = 33
        Me.btnRefHld.Text = "R"
        Me.btnRefHld.UseVisualStyleBackColor = False
        '
        'btnAddHld
        '
        Me.btnAddHld.BackColor = System.Drawing.Color.Transparent
        Me.btnAddHld.Location = New System.Drawing.Point(285, 60)
        Me.btnAddHld.Name = "btnAddHld"
        Me.btnAddHld.Size = New System.Drawing.Size(22, 22)
        Me.btnAddHld.TabIndex = 32
        Me.btnAddHld.Text = "+"
        Me.btnAddHld.UseVisualStyleBackColor = False
        '
        'lblEmpHldList
        '
        Me.lblEmpHldList.AutoSize = True
        Me.lblEmpHldList.Location = New System.Drawing.Point(9, 64)
        Me.lblEmpHldList.Name = "lblEmpHldList"
        Me.lblEmpHldList.Size = New System.Drawing.Size(70, 13)
        Me.lblEmpHldList.TabIndex = 31
        Me.lblEmpHldList.Text = "Holiday List *"
        '
        'cboEmpHld
        '
        Me.cboEmpHld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpHld.FormattingEnabled = True
        Me.cboEmpHld.Location = New System.Drawing.Point(80, 61)
        Me.cboEmpHld.Name = "cboEmpHld"
        Me.cboEmpHld.Size = New System.Drawing.Size(185, 21)
        Me.cboEmpHld.TabIndex = 30
        '
        'frmEmployeeHolidayList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(347, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRefHld)
        Me.Controls.Add(Me.btnAddHld)
        Me.Controls.Add(Me.lblEmpHldList)
        Me.Controls.Add(Me.cboEmpHld)
        Me.Controls.Add(Me.tsEmpHldList)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployeeHolidayList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Holiday List"
        Me.tsEmpHldList.ResumeLayout(False)
        Me.tsEmpHldList.PerformLayout()
        CType(Me.epHldEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsEmpHldList As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssOK As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epHldEmp As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttEmpHld As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefHld As System.Windows.Forms.Button
    Friend WithEvents btnAddHld As System.Windows.Forms.Button
    Friend WithEvents lblEmpHldList As System.Windows.Forms.Label
    Friend WithEvents cboEmpHld As System.Windows.Forms.ComboBox
End Class
