<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFTPControlPanel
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
        Me.tsFTPControlPanel = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.pgFTPSettings = New System.Windows.Forms.PropertyGrid
        Me.tsFTPControlPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsFTPControlPanel
        '
        Me.tsFTPControlPanel.BackColor = System.Drawing.Color.White
        Me.tsFTPControlPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator1, Me.btnClose})
        Me.tsFTPControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.tsFTPControlPanel.Name = "tsFTPControlPanel"
        Me.tsFTPControlPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsFTPControlPanel.Size = New System.Drawing.Size(532, 36)
        Me.tsFTPControlPanel.TabIndex = 14
        Me.tsFTPControlPanel.Text = "ToolStrip"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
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
        'pgFTPSettings
        '
        Me.pgFTPSettings.CategoryForeColor = System.Drawing.Color.Black
        Me.pgFTPSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgFTPSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgFTPSettings.HelpBackColor = System.Drawing.Color.White
        Me.pgFTPSettings.HelpForeColor = System.Drawing.Color.Black
        Me.pgFTPSettings.HelpVisible = False
        Me.pgFTPSettings.Location = New System.Drawing.Point(0, 36)
        Me.pgFTPSettings.Name = "pgFTPSettings"
        Me.pgFTPSettings.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.pgFTPSettings.Size = New System.Drawing.Size(532, 163)
        Me.pgFTPSettings.TabIndex = 15
        Me.pgFTPSettings.ToolbarVisible = False
        Me.pgFTPSettings.ViewBackColor = System.Drawing.Color.White
        Me.pgFTPSettings.ViewForeColor = System.Drawing.Color.Black
        '
        'frmFTPControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(532, 199)
        Me.Controls.Add(Me.pgFTPSettings)
        Me.Controls.Add(Me.tsFTPControlPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFTPControlPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FTP"
        Me.tsFTPControlPanel.ResumeLayout(False)
        Me.tsFTPControlPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsFTPControlPanel As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pgFTPSettings As System.Windows.Forms.PropertyGrid
End Class
