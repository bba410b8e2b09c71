<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDMSSettings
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
        Me.tsDMSSettings = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.pgDMSSettings = New System.Windows.Forms.PropertyGrid
        Me.tsDMSSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsDMSSettings
        '
        Me.tsDMSSettings.BackColor = System.Drawing.Color.White
        Me.tsDMSSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator4, Me.btnClose})
        Me.tsDMSSettings.Location = New System.Drawing.Point(0, 0)
        Me.tsDMSSettings.Name = "tsDMSSettings"
        Me.tsDMSSettings.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsDMSSettings.Size = New System.Drawing.Size(530, 36)
        Me.tsDMSSettings.TabIndex = 15
        Me.tsDMSSettings.Text = "ToolStrip"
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
        'pgDMSSettings
        '
        Me.pgDMSSettings.CategoryForeColor = System.Drawing.Color.Black
        Me.pgDMSSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgDMSSettings.HelpBackColor = System.Drawing.Color.White
        Me.pgDMSSettings.HelpForeColor = System.Drawing.Color.Black
        Me.pgDMSSettings.HelpVisible = False
        Me.pgDMSSettings.Location = New System.Drawing.Point(0, 36)
        Me.pgDMSSettings.Name = "pgDMSSettings"
        Me.pgDMSSettings.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.pgDMSSettings.Size = New System.Drawing.Size(530, 161)
        Me.pgDMSSettings.TabIndex = 16
        Me.pgDMSSettings.ViewBackColor = System.Drawing.Color.White
        Me.pgDMSSettings.ViewForeColor = System.Drawing.Color.Black
        '
        'frmDMSSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 197)
        Me.Controls.Add(Me.pgDMSSettings)
        Me.Controls.Add(Me.tsDMSSettings)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDMSSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DMS Settings"
        Me.tsDMSSettings.ResumeLayout(False)
        Me.tsDMSSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsDMSSettings As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pgDMSSettings As System.Windows.Forms.PropertyGrid
End Class
