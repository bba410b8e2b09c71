<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlannedLeaves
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblempName = New System.Windows.Forms.Label()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.tsPlannedLeaves = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.grdPlannedLeaves = New System.Windows.Forms.DataGridView()
        Me.tsPlannedLeaves.SuspendLayout()
        CType(Me.grdPlannedLeaves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblempName
        '
        Me.lblempName.AutoSize = True
        Me.lblempName.Location = New System.Drawing.Point(84, 58)
        Me.lblempName.Name = "lblempName"
        Me.lblempName.Size = New System.Drawing.Size(0, 13)
        Me.lblempName.TabIndex = 54
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(12, 58)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(66, 13)
        Me.lblEmployee.TabIndex = 53
        Me.lblEmployee.Text = "Employee   :"
        '
        'tsPlannedLeaves
        '
        Me.tsPlannedLeaves.BackColor = System.Drawing.Color.White
        Me.tsPlannedLeaves.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsPlannedLeaves.Location = New System.Drawing.Point(0, 0)
        Me.tsPlannedLeaves.Name = "tsPlannedLeaves"
        Me.tsPlannedLeaves.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPlannedLeaves.Size = New System.Drawing.Size(449, 36)
        Me.tsPlannedLeaves.TabIndex = 55
        Me.tsPlannedLeaves.Text = "ToolStrip"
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
        'grdPlannedLeaves
        '
        Me.grdPlannedLeaves.AllowUserToAddRows = False
        Me.grdPlannedLeaves.AllowUserToDeleteRows = False
        Me.grdPlannedLeaves.AllowUserToOrderColumns = True
        Me.grdPlannedLeaves.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPlannedLeaves.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPlannedLeaves.BackgroundColor = System.Drawing.Color.White
        Me.grdPlannedLeaves.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPlannedLeaves.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPlannedLeaves.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPlannedLeaves.EnableHeadersVisualStyles = False
        Me.grdPlannedLeaves.GridColor = System.Drawing.Color.Gray
        Me.grdPlannedLeaves.Location = New System.Drawing.Point(15, 91)
        Me.grdPlannedLeaves.MultiSelect = False
        Me.grdPlannedLeaves.Name = "grdPlannedLeaves"
        Me.grdPlannedLeaves.ReadOnly = True
        Me.grdPlannedLeaves.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPlannedLeaves.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdPlannedLeaves.RowTemplate.Height = 18
        Me.grdPlannedLeaves.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPlannedLeaves.Size = New System.Drawing.Size(421, 132)
        Me.grdPlannedLeaves.TabIndex = 56
        Me.grdPlannedLeaves.TabStop = False
        '
        'frmPlannedLeaves
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(449, 235)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdPlannedLeaves)
        Me.Controls.Add(Me.tsPlannedLeaves)
        Me.Controls.Add(Me.lblempName)
        Me.Controls.Add(Me.lblEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlannedLeaves"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Planned Leaves"
        Me.tsPlannedLeaves.ResumeLayout(False)
        Me.tsPlannedLeaves.PerformLayout()
        CType(Me.grdPlannedLeaves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblempName As System.Windows.Forms.Label
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents tsPlannedLeaves As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdPlannedLeaves As System.Windows.Forms.DataGridView
End Class
