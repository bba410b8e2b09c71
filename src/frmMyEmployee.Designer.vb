<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyEmployee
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
        Me.components = New System.ComponentModel.Container()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.txtBillPerHr = New System.Windows.Forms.TextBox()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.lblBillPerhr = New System.Windows.Forms.Label()
        Me.lblCostperhr = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtEmpName = New System.Windows.Forms.TextBox()
        Me.epEmployee = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip.SuspendLayout()
        CType(Me.epEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator2, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1028, 36)
        Me.TlStrip.TabIndex = 13
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.TimeTracker.My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        '
        'btnClose
        '
        Me.btnClose.Image = Global.TimeTracker.My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'txtBillPerHr
        '
        Me.txtBillPerHr.Location = New System.Drawing.Point(485, 319)
        Me.txtBillPerHr.MaxLength = 50
        Me.txtBillPerHr.Name = "txtBillPerHr"
        Me.txtBillPerHr.Size = New System.Drawing.Size(164, 21)
        Me.txtBillPerHr.TabIndex = 17
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(485, 286)
        Me.txtCost.MaxLength = 50
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(164, 21)
        Me.txtCost.TabIndex = 16
        '
        'lblBillPerhr
        '
        Me.lblBillPerhr.AutoSize = True
        Me.lblBillPerhr.Location = New System.Drawing.Point(404, 324)
        Me.lblBillPerhr.Name = "lblBillPerhr"
        Me.lblBillPerhr.Size = New System.Drawing.Size(60, 13)
        Me.lblBillPerhr.TabIndex = 15
        Me.lblBillPerhr.Text = "Bill (Per Hr)"
        '
        'lblCostperhr
        '
        Me.lblCostperhr.AutoSize = True
        Me.lblCostperhr.Location = New System.Drawing.Point(404, 291)
        Me.lblCostperhr.Name = "lblCostperhr"
        Me.lblCostperhr.Size = New System.Drawing.Size(73, 13)
        Me.lblCostperhr.TabIndex = 14
        Me.lblCostperhr.Text = "Cost (Per Hr) "
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(404, 256)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 13)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Name *"
        '
        'txtEmpName
        '
        Me.txtEmpName.Location = New System.Drawing.Point(485, 251)
        Me.txtEmpName.MaxLength = 50
        Me.txtEmpName.Name = "txtEmpName"
        Me.txtEmpName.Size = New System.Drawing.Size(248, 21)
        Me.txtEmpName.TabIndex = 19
        '
        'epEmployee
        '
        Me.epEmployee.ContainerControl = Me
        '
        'frmMyEmployee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtEmpName)
        Me.Controls.Add(Me.txtBillPerHr)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.lblBillPerhr)
        Me.Controls.Add(Me.lblCostperhr)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMyEmployee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Employee"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.epEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtBillPerHr As System.Windows.Forms.TextBox
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents lblBillPerhr As System.Windows.Forms.Label
    Friend WithEvents lblCostperhr As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtEmpName As System.Windows.Forms.TextBox
    Friend WithEvents epEmployee As System.Windows.Forms.ErrorProvider
End Class
