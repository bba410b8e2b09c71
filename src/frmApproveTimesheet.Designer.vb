<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApproveTimesheet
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsApproveTimesheet = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.grdApp = New System.Windows.Forms.DataGridView()
        Me.cmsAppTimesheet = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSDW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSPW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSTW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDlyTimesheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.epAppTimesheet = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chkAppAll = New System.Windows.Forms.CheckBox()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblMyRep = New System.Windows.Forms.Label()
        Me.lbltsk = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblAppTms = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.tsApproveTimesheet.SuspendLayout()
        CType(Me.grdApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAppTimesheet.SuspendLayout()
        CType(Me.epAppTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsApproveTimesheet
        '
        Me.tsApproveTimesheet.BackColor = System.Drawing.Color.White
        Me.tsApproveTimesheet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnDelete, Me.tssDelete, Me.btnClose})
        Me.tsApproveTimesheet.Location = New System.Drawing.Point(0, 0)
        Me.tsApproveTimesheet.Name = "tsApproveTimesheet"
        Me.tsApproveTimesheet.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsApproveTimesheet.Size = New System.Drawing.Size(1022, 36)
        Me.tsApproveTimesheet.TabIndex = 14
        Me.tsApproveTimesheet.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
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
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelete.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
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
        'grdApp
        '
        Me.grdApp.AllowUserToAddRows = False
        Me.grdApp.AllowUserToDeleteRows = False
        Me.grdApp.AllowUserToOrderColumns = True
        Me.grdApp.AllowUserToResizeRows = False
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.grdApp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdApp.BackgroundColor = System.Drawing.Color.White
        Me.grdApp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdApp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdApp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdApp.ContextMenuStrip = Me.cmsAppTimesheet
        Me.grdApp.EnableHeadersVisualStyles = False
        Me.grdApp.GridColor = System.Drawing.Color.Gray
        Me.grdApp.Location = New System.Drawing.Point(16, 122)
        Me.grdApp.MultiSelect = False
        Me.grdApp.Name = "grdApp"
        Me.grdApp.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdApp.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdApp.RowTemplate.Height = 18
        Me.grdApp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdApp.Size = New System.Drawing.Size(976, 554)
        Me.grdApp.TabIndex = 37
        Me.grdApp.TabStop = False
        '
        'cmsAppTimesheet
        '
        Me.cmsAppTimesheet.BackColor = System.Drawing.Color.White
        Me.cmsAppTimesheet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSDW, Me.tsmiSPW, Me.tsmiSTW, Me.tsmiDlyTimesheet})
        Me.cmsAppTimesheet.Name = "cmsAppTimesheet"
        Me.cmsAppTimesheet.ShowImageMargin = False
        Me.cmsAppTimesheet.Size = New System.Drawing.Size(168, 92)
        '
        'tsmiSDW
        '
        Me.tsmiSDW.Name = "tsmiSDW"
        Me.tsmiSDW.Size = New System.Drawing.Size(167, 22)
        Me.tsmiSDW.Text = "Summary Date Wise"
        Me.tsmiSDW.Visible = False
        '
        'tsmiSPW
        '
        Me.tsmiSPW.Name = "tsmiSPW"
        Me.tsmiSPW.Size = New System.Drawing.Size(167, 22)
        Me.tsmiSPW.Text = "Summary Project Wise"
        Me.tsmiSPW.Visible = False
        '
        'tsmiSTW
        '
        Me.tsmiSTW.Name = "tsmiSTW"
        Me.tsmiSTW.Size = New System.Drawing.Size(167, 22)
        Me.tsmiSTW.Text = "Summary Task Wise"
        Me.tsmiSTW.Visible = False
        '
        'tsmiDlyTimesheet
        '
        Me.tsmiDlyTimesheet.Name = "tsmiDlyTimesheet"
        Me.tsmiDlyTimesheet.Size = New System.Drawing.Size(167, 22)
        Me.tsmiDlyTimesheet.Text = "Daily Timesheet"
        Me.tsmiDlyTimesheet.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(100, 250)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'epAppTimesheet
        '
        Me.epAppTimesheet.ContainerControl = Me
        '
        'chkAppAll
        '
        Me.chkAppAll.AutoSize = True
        Me.chkAppAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAppAll.Location = New System.Drawing.Point(901, 100)
        Me.chkAppAll.Name = "chkAppAll"
        Me.chkAppAll.Size = New System.Drawing.Size(91, 17)
        Me.chkAppAll.TabIndex = 39
        Me.chkAppAll.Text = "Approve All"
        Me.chkAppAll.UseVisualStyleBackColor = True
        '
        'ugbDetails
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance3
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lbltsk)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblAppTms)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance4
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1022, 58)
        Me.ugbDetails.TabIndex = 670
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(132, 11)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(155, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "Timesheet"
        '
        'lbltsk
        '
        Me.lbltsk.AutoSize = True
        Me.lbltsk.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltsk.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbltsk.Location = New System.Drawing.Point(811, 25)
        Me.lbltsk.Name = "lbltsk"
        Me.lbltsk.Size = New System.Drawing.Size(0, 18)
        Me.lbltsk.TabIndex = 663
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = My.Resources.Resources.green_right
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblAppTms
        '
        Me.lblAppTms.AutoSize = True
        Me.lblAppTms.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppTms.ForeColor = System.Drawing.Color.White
        Me.lblAppTms.Location = New System.Drawing.Point(12, 11)
        Me.lblAppTms.Name = "lblAppTms"
        Me.lblAppTms.Size = New System.Drawing.Size(127, 32)
        Me.lblAppTms.TabIndex = 664
        Me.lblAppTms.Text = "Approve"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = My.Resources.Resources.green_left
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'frmApproveTimesheet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.grdApp)
        Me.Controls.Add(Me.chkAppAll)
        Me.Controls.Add(Me.tsApproveTimesheet)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmApproveTimesheet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Approve Timesheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsApproveTimesheet.ResumeLayout(False)
        Me.tsApproveTimesheet.PerformLayout()
        CType(Me.grdApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAppTimesheet.ResumeLayout(False)
        CType(Me.epAppTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsApproveTimesheet As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdApp As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmsAppTimesheet As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiSDW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSPW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSTW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDlyTimesheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents epAppTimesheet As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkAppAll As System.Windows.Forms.CheckBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lbltsk As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblAppTms As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As Label
End Class
