<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyProfile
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblDesing = New System.Windows.Forms.Label()
        Me.lblC = New System.Windows.Forms.Label()
        Me.lblLC = New System.Windows.Forms.Label()
        Me.lblLB = New System.Windows.Forms.Label()
        Me.lblRM = New System.Windows.Forms.Label()
        Me.lblDesignation = New System.Windows.Forms.Label()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.lblLOC = New System.Windows.Forms.Label()
        Me.lblLOB = New System.Windows.Forms.Label()
        Me.lblReportingManager = New System.Windows.Forms.Label()
        Me.utpcProjectList = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lstProjectList = New System.Windows.Forms.ListBox()
        Me.utpcTaskList = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lstTaskList = New System.Windows.Forms.ListBox()
        Me.tsMyProfile = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.utcMyProfile = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblProj = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblPro = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdLeaveSummary = New System.Windows.Forms.DataGridView()
        Me.utpcGeneral.SuspendLayout()
        Me.utpcProjectList.SuspendLayout()
        Me.utpcTaskList.SuspendLayout()
        Me.tsMyProfile.SuspendLayout()
        CType(Me.utcMyProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcMyProfile.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdLeaveSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.lblDesing)
        Me.utpcGeneral.Controls.Add(Me.lblC)
        Me.utpcGeneral.Controls.Add(Me.lblLC)
        Me.utpcGeneral.Controls.Add(Me.lblLB)
        Me.utpcGeneral.Controls.Add(Me.lblRM)
        Me.utpcGeneral.Controls.Add(Me.lblDesignation)
        Me.utpcGeneral.Controls.Add(Me.lblCC)
        Me.utpcGeneral.Controls.Add(Me.lblLOC)
        Me.utpcGeneral.Controls.Add(Me.lblLOB)
        Me.utpcGeneral.Controls.Add(Me.lblReportingManager)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(445, 200)
        '
        'lblDesing
        '
        Me.lblDesing.AutoSize = True
        Me.lblDesing.Location = New System.Drawing.Point(132, 159)
        Me.lblDesing.Name = "lblDesing"
        Me.lblDesing.Size = New System.Drawing.Size(0, 13)
        Me.lblDesing.TabIndex = 9
        '
        'lblC
        '
        Me.lblC.AutoSize = True
        Me.lblC.Location = New System.Drawing.Point(132, 127)
        Me.lblC.Name = "lblC"
        Me.lblC.Size = New System.Drawing.Size(0, 13)
        Me.lblC.TabIndex = 8
        '
        'lblLC
        '
        Me.lblLC.AutoSize = True
        Me.lblLC.Location = New System.Drawing.Point(132, 95)
        Me.lblLC.Name = "lblLC"
        Me.lblLC.Size = New System.Drawing.Size(0, 13)
        Me.lblLC.TabIndex = 7
        '
        'lblLB
        '
        Me.lblLB.AutoSize = True
        Me.lblLB.Location = New System.Drawing.Point(132, 63)
        Me.lblLB.Name = "lblLB"
        Me.lblLB.Size = New System.Drawing.Size(0, 13)
        Me.lblLB.TabIndex = 6
        '
        'lblRM
        '
        Me.lblRM.AutoSize = True
        Me.lblRM.Location = New System.Drawing.Point(132, 31)
        Me.lblRM.Name = "lblRM"
        Me.lblRM.Size = New System.Drawing.Size(0, 13)
        Me.lblRM.TabIndex = 5
        '
        'lblDesignation
        '
        Me.lblDesignation.AutoSize = True
        Me.lblDesignation.BackColor = System.Drawing.Color.Transparent
        Me.lblDesignation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesignation.Location = New System.Drawing.Point(20, 159)
        Me.lblDesignation.Name = "lblDesignation"
        Me.lblDesignation.Size = New System.Drawing.Size(63, 13)
        Me.lblDesignation.TabIndex = 4
        Me.lblDesignation.Text = "Designation"
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Transparent
        Me.lblCC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.Location = New System.Drawing.Point(20, 127)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(21, 13)
        Me.lblCC.TabIndex = 3
        Me.lblCC.Text = "CC"
        '
        'lblLOC
        '
        Me.lblLOC.AutoSize = True
        Me.lblLOC.BackColor = System.Drawing.Color.Transparent
        Me.lblLOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOC.Location = New System.Drawing.Point(20, 95)
        Me.lblLOC.Name = "lblLOC"
        Me.lblLOC.Size = New System.Drawing.Size(27, 13)
        Me.lblLOC.TabIndex = 2
        Me.lblLOC.Text = "LOC"
        '
        'lblLOB
        '
        Me.lblLOB.AutoSize = True
        Me.lblLOB.BackColor = System.Drawing.Color.Transparent
        Me.lblLOB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOB.Location = New System.Drawing.Point(20, 63)
        Me.lblLOB.Name = "lblLOB"
        Me.lblLOB.Size = New System.Drawing.Size(26, 13)
        Me.lblLOB.TabIndex = 1
        Me.lblLOB.Text = "LOB"
        '
        'lblReportingManager
        '
        Me.lblReportingManager.AutoSize = True
        Me.lblReportingManager.BackColor = System.Drawing.Color.Transparent
        Me.lblReportingManager.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportingManager.Location = New System.Drawing.Point(20, 31)
        Me.lblReportingManager.Name = "lblReportingManager"
        Me.lblReportingManager.Size = New System.Drawing.Size(99, 13)
        Me.lblReportingManager.TabIndex = 0
        Me.lblReportingManager.Text = "Reporting Manager"
        '
        'utpcProjectList
        '
        Me.utpcProjectList.Controls.Add(Me.lstProjectList)
        Me.utpcProjectList.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcProjectList.Name = "utpcProjectList"
        Me.utpcProjectList.Size = New System.Drawing.Size(445, 200)
        '
        'lstProjectList
        '
        Me.lstProjectList.BackColor = System.Drawing.Color.White
        Me.lstProjectList.FormattingEnabled = True
        Me.lstProjectList.Location = New System.Drawing.Point(12, 15)
        Me.lstProjectList.Name = "lstProjectList"
        Me.lstProjectList.Size = New System.Drawing.Size(290, 147)
        Me.lstProjectList.TabIndex = 0
        '
        'utpcTaskList
        '
        Me.utpcTaskList.Controls.Add(Me.lstTaskList)
        Me.utpcTaskList.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTaskList.Name = "utpcTaskList"
        Me.utpcTaskList.Size = New System.Drawing.Size(445, 200)
        '
        'lstTaskList
        '
        Me.lstTaskList.FormattingEnabled = True
        Me.lstTaskList.Location = New System.Drawing.Point(12, 15)
        Me.lstTaskList.Name = "lstTaskList"
        Me.lstTaskList.Size = New System.Drawing.Size(290, 147)
        Me.lstTaskList.TabIndex = 1
        '
        'tsMyProfile
        '
        Me.tsMyProfile.BackColor = System.Drawing.Color.White
        Me.tsMyProfile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsMyProfile.Location = New System.Drawing.Point(0, 0)
        Me.tsMyProfile.Name = "tsMyProfile"
        Me.tsMyProfile.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMyProfile.Size = New System.Drawing.Size(447, 36)
        Me.tsMyProfile.TabIndex = 15
        Me.tsMyProfile.Text = "ToolStrip"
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
        'utcMyProfile
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37Bright
        Appearance1.BorderColor = System.Drawing.Color.White
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.utcMyProfile.ActiveTabAppearance = Appearance1
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.SizeInPoints = 8.0!
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.utcMyProfile.Appearance = Appearance3
        Appearance10.BackColor = System.Drawing.Color.White
        Me.utcMyProfile.ClientAreaAppearance = Appearance10
        Me.utcMyProfile.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcMyProfile.Controls.Add(Me.utpcGeneral)
        Me.utcMyProfile.Controls.Add(Me.utpcProjectList)
        Me.utcMyProfile.Controls.Add(Me.utpcTaskList)
        Me.utcMyProfile.Controls.Add(Me.UltraTabPageControl1)
        Appearance11.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcMyProfile.HotTrackAppearance = Appearance11
        Me.utcMyProfile.Location = New System.Drawing.Point(0, 103)
        Me.utcMyProfile.Name = "utcMyProfile"
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.utcMyProfile.SelectedTabAppearance = Appearance9
        Me.utcMyProfile.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcMyProfile.Size = New System.Drawing.Size(447, 223)
        Me.utcMyProfile.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Appearance2.BackColor = System.Drawing.Color.White
        Me.utcMyProfile.TabHeaderAreaAppearance = Appearance2
        Me.utcMyProfile.TabIndex = 16
        Me.utcMyProfile.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "General"
        UltraTab2.TabPage = Me.utpcProjectList
        UltraTab2.Text = "Project List"
        UltraTab3.TabPage = Me.utpcTaskList
        UltraTab3.Text = "Task List"
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Leave Details"
        Me.utcMyProfile.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(445, 200)
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblProj)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblPro)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(447, 58)
        Me.ugbDetails.TabIndex = 670
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(245, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 670
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(51, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(99, 32)
        Me.lblProDet.TabIndex = 667
        Me.lblProDet.Text = "Profile"
        '
        'lblProj
        '
        Me.lblProj.AutoSize = True
        Me.lblProj.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProj.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblProj.Location = New System.Drawing.Point(811, 25)
        Me.lblProj.Name = "lblProj"
        Me.lblProj.Size = New System.Drawing.Size(0, 18)
        Me.lblProj.TabIndex = 663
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
        'lblPro
        '
        Me.lblPro.AutoSize = True
        Me.lblPro.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPro.ForeColor = System.Drawing.Color.White
        Me.lblPro.Location = New System.Drawing.Point(4, 11)
        Me.lblPro.Name = "lblPro"
        Me.lblPro.Size = New System.Drawing.Size(54, 32)
        Me.lblPro.TabIndex = 664
        Me.lblPro.Text = "My"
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
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.grdLeaveSummary)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(445, 200)
        '
        'grdLeaveSummary
        '
        Me.grdLeaveSummary.AllowUserToAddRows = False
        Me.grdLeaveSummary.AllowUserToDeleteRows = False
        Me.grdLeaveSummary.AllowUserToOrderColumns = True
        Me.grdLeaveSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeaveSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdLeaveSummary.BackgroundColor = System.Drawing.Color.White
        Me.grdLeaveSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLeaveSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdLeaveSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLeaveSummary.EnableHeadersVisualStyles = False
        Me.grdLeaveSummary.GridColor = System.Drawing.Color.Gray
        Me.grdLeaveSummary.Location = New System.Drawing.Point(12, 15)
        Me.grdLeaveSummary.MultiSelect = False
        Me.grdLeaveSummary.Name = "grdLeaveSummary"
        Me.grdLeaveSummary.ReadOnly = True
        Me.grdLeaveSummary.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeaveSummary.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdLeaveSummary.RowTemplate.Height = 18
        Me.grdLeaveSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeaveSummary.Size = New System.Drawing.Size(422, 149)
        Me.grdLeaveSummary.TabIndex = 55
        Me.grdLeaveSummary.TabStop = False
        '
        'frmMyProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(447, 326)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.utcMyProfile)
        Me.Controls.Add(Me.tsMyProfile)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMyProfile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Profile"
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcProjectList.ResumeLayout(False)
        Me.utpcTaskList.ResumeLayout(False)
        Me.tsMyProfile.ResumeLayout(False)
        Me.tsMyProfile.PerformLayout()
        CType(Me.utcMyProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcMyProfile.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.grdLeaveSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMyProfile As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents utcMyProfile As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcProjectList As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcTaskList As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblLOC As System.Windows.Forms.Label
    Friend WithEvents lblLOB As System.Windows.Forms.Label
    Friend WithEvents lblReportingManager As System.Windows.Forms.Label
    Friend WithEvents lblDesignation As System.Windows.Forms.Label
    Friend WithEvents lstProjectList As System.Windows.Forms.ListBox
    Friend WithEvents lstTaskList As System.Windows.Forms.ListBox
    Friend WithEvents lblRM As System.Windows.Forms.Label
    Friend WithEvents lblDesing As System.Windows.Forms.Label
    Friend WithEvents lblC As System.Windows.Forms.Label
    Friend WithEvents lblLC As System.Windows.Forms.Label
    Friend WithEvents lblLB As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblProj As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblPro As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdLeaveSummary As System.Windows.Forms.DataGridView
End Class
