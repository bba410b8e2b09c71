<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpLeaves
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
        Me.tsEmpLeave = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.clbEmpLeave = New System.Windows.Forms.CheckedListBox()
        Me.epEmpLeaves = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsEmpLeave.SuspendLayout()
        CType(Me.epEmpLeaves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsEmpLeave
        '
        Me.tsEmpLeave.BackColor = System.Drawing.Color.White
        Me.tsEmpLeave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssSave, Me.btnClose})
        Me.tsEmpLeave.Location = New System.Drawing.Point(0, 0)
        Me.tsEmpLeave.Name = "tsEmpLeave"
        Me.tsEmpLeave.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsEmpLeave.Size = New System.Drawing.Size(359, 36)
        Me.tsEmpLeave.TabIndex = 19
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
        'clbEmpLeave
        '
        Me.clbEmpLeave.CheckOnClick = True
        Me.clbEmpLeave.ForeColor = System.Drawing.Color.Black
        Me.clbEmpLeave.FormattingEnabled = True
        Me.clbEmpLeave.Location = New System.Drawing.Point(18, 50)
        Me.clbEmpLeave.Name = "clbEmpLeave"
        Me.clbEmpLeave.ScrollAlwaysVisible = True
        Me.clbEmpLeave.Size = New System.Drawing.Size(319, 212)
        Me.clbEmpLeave.TabIndex = 20
        '
        'epEmpLeaves
        '
        Me.epEmpLeaves.ContainerControl = Me
        '
        'frmEmpLeaves
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(359, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.clbEmpLeave)
        Me.Controls.Add(Me.tsEmpLeave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmpLeaves"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leaves"
        Me.tsEmpLeave.ResumeLayout(False)
        Me.tsEmpLeave.PerformLayout()
        CType(Me.epEmpLeaves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsEmpLeave As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents clbEmpLeave As System.Windows.Forms.CheckedListBox
    Friend WithEvents epEmpLeaves As System.Windows.Forms.ErrorProvider
End Class
