<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeaveSummary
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
        Me.tsLeaveSummary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.lblempEffectiveDate = New System.Windows.Forms.Label()
        Me.lblempName = New System.Windows.Forms.Label()
        Me.lblEffectiveDate = New System.Windows.Forms.Label()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.grdLeaveSummary = New System.Windows.Forms.DataGridView()
        Me.tsLeaveSummary.SuspendLayout()
        CType(Me.grdLeaveSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsLeaveSummary
        '
        Me.tsLeaveSummary.BackColor = System.Drawing.Color.White
        Me.tsLeaveSummary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsLeaveSummary.Location = New System.Drawing.Point(0, 0)
        Me.tsLeaveSummary.Name = "tsLeaveSummary"
        Me.tsLeaveSummary.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsLeaveSummary.Size = New System.Drawing.Size(452, 36)
        Me.tsLeaveSummary.TabIndex = 42
        Me.tsLeaveSummary.Text = "ToolStrip"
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
        'lblempEffectiveDate
        '
        Me.lblempEffectiveDate.AutoSize = True
        Me.lblempEffectiveDate.Location = New System.Drawing.Point(108, 87)
        Me.lblempEffectiveDate.Name = "lblempEffectiveDate"
        Me.lblempEffectiveDate.Size = New System.Drawing.Size(0, 13)
        Me.lblempEffectiveDate.TabIndex = 53
        '
        'lblempName
        '
        Me.lblempName.AutoSize = True
        Me.lblempName.Location = New System.Drawing.Point(108, 58)
        Me.lblempName.Name = "lblempName"
        Me.lblempName.Size = New System.Drawing.Size(0, 13)
        Me.lblempName.TabIndex = 52
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.AutoSize = True
        Me.lblEffectiveDate.Location = New System.Drawing.Point(12, 87)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(89, 13)
        Me.lblEffectiveDate.TabIndex = 51
        Me.lblEffectiveDate.Text = "Effective Date   :"
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(12, 58)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(90, 13)
        Me.lblEmployee.TabIndex = 50
        Me.lblEmployee.Text = "Employee           :"
        '
        'grdLeaveSummary
        '
        Me.grdLeaveSummary.AllowUserToAddRows = False
        Me.grdLeaveSummary.AllowUserToDeleteRows = False
        Me.grdLeaveSummary.AllowUserToOrderColumns = True
        Me.grdLeaveSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeaveSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLeaveSummary.BackgroundColor = System.Drawing.Color.White
        Me.grdLeaveSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLeaveSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdLeaveSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLeaveSummary.EnableHeadersVisualStyles = False
        Me.grdLeaveSummary.GridColor = System.Drawing.Color.Gray
        Me.grdLeaveSummary.Location = New System.Drawing.Point(15, 116)
        Me.grdLeaveSummary.MultiSelect = False
        Me.grdLeaveSummary.Name = "grdLeaveSummary"
        Me.grdLeaveSummary.ReadOnly = True
        Me.grdLeaveSummary.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeaveSummary.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLeaveSummary.RowTemplate.Height = 18
        Me.grdLeaveSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeaveSummary.Size = New System.Drawing.Size(421, 149)
        Me.grdLeaveSummary.TabIndex = 54
        Me.grdLeaveSummary.TabStop = False
        '
        'frmLeaveSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(452, 293)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdLeaveSummary)
        Me.Controls.Add(Me.lblempEffectiveDate)
        Me.Controls.Add(Me.lblempName)
        Me.Controls.Add(Me.lblEffectiveDate)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.tsLeaveSummary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeaveSummary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Summary"
        Me.tsLeaveSummary.ResumeLayout(False)
        Me.tsLeaveSummary.PerformLayout()
        CType(Me.grdLeaveSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLeaveSummary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblempEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents lblempName As System.Windows.Forms.Label
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents grdLeaveSummary As System.Windows.Forms.DataGridView
End Class
