<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApproveExpense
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tsApproveExpense = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdAppExpense = New System.Windows.Forms.DataGridView
        Me.cmsAppExpense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSDW = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExpDet = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        Me.chkAppAll = New System.Windows.Forms.CheckBox
        Me.epAppExpense = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblMyRep = New System.Windows.Forms.Label
        Me.lbltsk = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblAppExp = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.tsApproveExpense.SuspendLayout()
        CType(Me.grdAppExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAppExpense.SuspendLayout()
        CType(Me.epAppExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsApproveExpense
        '
        Me.tsApproveExpense.BackColor = System.Drawing.Color.White
        Me.tsApproveExpense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnDelete, Me.tssDelete, Me.btnClose})
        Me.tsApproveExpense.Location = New System.Drawing.Point(0, 0)
        Me.tsApproveExpense.Name = "tsApproveExpense"
        Me.tsApproveExpense.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsApproveExpense.Size = New System.Drawing.Size(1022, 36)
        Me.tsApproveExpense.TabIndex = 41
        Me.tsApproveExpense.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = Global.TimeTracker.My.Resources.Resources.add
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
        Me.btnSave.Image = Global.TimeTracker.My.Resources.Resources.Save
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
        Me.btnDelete.Image = Global.TimeTracker.My.Resources.Resources.Delete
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
        Me.btnClose.Image = Global.TimeTracker.My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdAppExpense
        '
        Me.grdAppExpense.AllowUserToAddRows = False
        Me.grdAppExpense.AllowUserToDeleteRows = False
        Me.grdAppExpense.AllowUserToOrderColumns = True
        Me.grdAppExpense.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAppExpense.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAppExpense.BackgroundColor = System.Drawing.Color.White
        Me.grdAppExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAppExpense.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAppExpense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAppExpense.ContextMenuStrip = Me.cmsAppExpense
        Me.grdAppExpense.EnableHeadersVisualStyles = False
        Me.grdAppExpense.GridColor = System.Drawing.Color.Gray
        Me.grdAppExpense.Location = New System.Drawing.Point(16, 121)
        Me.grdAppExpense.MultiSelect = False
        Me.grdAppExpense.Name = "grdAppExpense"
        Me.grdAppExpense.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAppExpense.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAppExpense.RowTemplate.Height = 18
        Me.grdAppExpense.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdAppExpense.Size = New System.Drawing.Size(976, 554)
        Me.grdAppExpense.TabIndex = 42
        Me.grdAppExpense.TabStop = False
        '
        'cmsAppExpense
        '
        Me.cmsAppExpense.BackColor = System.Drawing.Color.White
        Me.cmsAppExpense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSDW, Me.tsmiExpDet})
        Me.cmsAppExpense.Name = "cmsAppExpense"
        Me.cmsAppExpense.ShowImageMargin = False
        Me.cmsAppExpense.Size = New System.Drawing.Size(157, 48)
        '
        'tsmiSDW
        '
        Me.tsmiSDW.Name = "tsmiSDW"
        Me.tsmiSDW.Size = New System.Drawing.Size(156, 22)
        Me.tsmiSDW.Text = "Summary Date Wise"
        Me.tsmiSDW.Visible = False
        '
        'tsmiExpDet
        '
        Me.tsmiExpDet.Name = "tsmiExpDet"
        Me.tsmiExpDet.Size = New System.Drawing.Size(156, 22)
        Me.tsmiExpDet.Text = "Expense Detail"
        Me.tsmiExpDet.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(95, 401)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chkAppAll
        '
        Me.chkAppAll.AutoSize = True
        Me.chkAppAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAppAll.Location = New System.Drawing.Point(901, 98)
        Me.chkAppAll.Name = "chkAppAll"
        Me.chkAppAll.Size = New System.Drawing.Size(91, 17)
        Me.chkAppAll.TabIndex = 45
        Me.chkAppAll.Text = "Approve All"
        Me.chkAppAll.UseVisualStyleBackColor = True
        '
        'epAppExpense
        '
        Me.epAppExpense.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.None
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lbltsk)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblAppExp)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomRight
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1022, 58)
        Me.ugbDetails.TabIndex = 672
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(134, 11)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(128, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "Expense"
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
        Me.btnNext.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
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
        'lblAppExp
        '
        Me.lblAppExp.AutoSize = True
        Me.lblAppExp.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppExp.ForeColor = System.Drawing.Color.White
        Me.lblAppExp.Location = New System.Drawing.Point(12, 11)
        Me.lblAppExp.Name = "lblAppExp"
        Me.lblAppExp.Size = New System.Drawing.Size(127, 32)
        Me.lblAppExp.TabIndex = 664
        Me.lblAppExp.Text = "Approve"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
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
        'frmApproveExpense
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.grdAppExpense)
        Me.Controls.Add(Me.chkAppAll)
        Me.Controls.Add(Me.tsApproveExpense)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmApproveExpense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Approve Expense"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsApproveExpense.ResumeLayout(False)
        Me.tsApproveExpense.PerformLayout()
        CType(Me.grdAppExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAppExpense.ResumeLayout(False)
        CType(Me.epAppExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsApproveExpense As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAppExpense As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmsAppExpense As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiSDW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExpDet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAppAll As System.Windows.Forms.CheckBox
    Friend WithEvents epAppExpense As System.Windows.Forms.ErrorProvider
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lbltsk As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblAppExp As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As System.Windows.Forms.Label

End Class
