<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeaveDetails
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
        Me.tsLeaveDetails = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.lblLeave = New System.Windows.Forms.Label
        Me.lblLeaveName = New System.Windows.Forms.Label
        Me.lblStatusCaption = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblNotesCaption = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblNoOfDays = New System.Windows.Forms.Label
        Me.lblDays = New System.Windows.Forms.Label
        Me.grdDays = New System.Windows.Forms.DataGridView
        Me.tsLeaveDetails.SuspendLayout()
        CType(Me.grdDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsLeaveDetails
        '
        Me.tsLeaveDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsLeaveDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsLeaveDetails.Name = "tsLeaveDetails"
        Me.tsLeaveDetails.Size = New System.Drawing.Size(460, 36)
        Me.tsLeaveDetails.TabIndex = 0
        Me.tsLeaveDetails.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(12, 48)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Text = "Employee"
        '
        'lblEmpName
        '
        Me.lblEmpName.AutoSize = True
        Me.lblEmpName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEmpName.Location = New System.Drawing.Point(100, 48)
        Me.lblEmpName.Name = "lblEmpName"
        '
        'lblLeave
        '
        Me.lblLeave.AutoSize = True
        Me.lblLeave.Location = New System.Drawing.Point(12, 70)
        Me.lblLeave.Name = "lblLeave"
        Me.lblLeave.Text = "Leave"
        '
        'lblLeaveName
        '
        Me.lblLeaveName.AutoSize = True
        Me.lblLeaveName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLeaveName.Location = New System.Drawing.Point(100, 70)
        Me.lblLeaveName.Name = "lblLeaveName"
        '
        'lblStatusCaption
        '
        Me.lblStatusCaption.AutoSize = True
        Me.lblStatusCaption.Location = New System.Drawing.Point(12, 92)
        Me.lblStatusCaption.Name = "lblStatusCaption"
        Me.lblStatusCaption.Text = "Status"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(100, 92)
        Me.lblStatus.Name = "lblStatus"
        '
        'lblNotesCaption
        '
        Me.lblNotesCaption.AutoSize = True
        Me.lblNotesCaption.Location = New System.Drawing.Point(12, 114)
        Me.lblNotesCaption.Name = "lblNotesCaption"
        Me.lblNotesCaption.Text = "Notes"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(100, 114)
        Me.lblNotes.Name = "lblNotes"
        '
        'lblNoOfDays
        '
        Me.lblNoOfDays.AutoSize = True
        Me.lblNoOfDays.Location = New System.Drawing.Point(12, 136)
        Me.lblNoOfDays.Name = "lblNoOfDays"
        Me.lblNoOfDays.Text = "No. of Days"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(100, 136)
        Me.lblDays.Name = "lblDays"
        '
        'grdDays
        '
        Me.grdDays.AllowUserToAddRows = False
        Me.grdDays.AllowUserToDeleteRows = False
        Me.grdDays.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdDays.BackgroundColor = System.Drawing.Color.White
        Me.grdDays.Location = New System.Drawing.Point(12, 160)
        Me.grdDays.Name = "grdDays"
        Me.grdDays.ReadOnly = True
        Me.grdDays.RowHeadersVisible = False
        Me.grdDays.Size = New System.Drawing.Size(436, 200)
        Me.grdDays.TabIndex = 1
        '
        'frmLeaveDetails
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(460, 372)
        Me.Controls.Add(Me.grdDays)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.lblNoOfDays)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblNotesCaption)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblStatusCaption)
        Me.Controls.Add(Me.lblLeaveName)
        Me.Controls.Add(Me.lblLeave)
        Me.Controls.Add(Me.lblEmpName)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.tsLeaveDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeaveDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Details"
        Me.tsLeaveDetails.ResumeLayout(False)
        Me.tsLeaveDetails.PerformLayout()
        CType(Me.grdDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLeaveDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblLeave As System.Windows.Forms.Label
    Friend WithEvents lblLeaveName As System.Windows.Forms.Label
    Friend WithEvents lblStatusCaption As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblNotesCaption As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblNoOfDays As System.Windows.Forms.Label
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents grdDays As System.Windows.Forms.DataGridView
End Class
