<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyMIS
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
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("dc7f0e34-7082-46f1-b237-64cdd202a77c"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("138afa04-c6d9-4bb1-b8c9-d629a8fe5b37"), -1)
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("138afa04-c6d9-4bb1-b8c9-d629a8fe5b37"))
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect2 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tvMyMIS = New System.Windows.Forms.TreeView
        Me.lblProject = New System.Windows.Forms.Label
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.tsMyMIS = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdMyMIS = New System.Windows.Forms.DataGridView
        Me.udmMyMis = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMyMISUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.pnMyMis = New System.Windows.Forms.Panel
        Me.btnDates = New System.Windows.Forms.Button
        Me.cmsQuickDates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiThisWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastYear = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEnlarge = New System.Windows.Forms.Button
        Me.pbLine = New System.Windows.Forms.PictureBox
        Me.btnView = New System.Windows.Forms.Button
        Me.ucMyMIS = New Infragistics.Win.UltraWinChart.UltraChart
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblMyRep = New System.Windows.Forms.Label
        Me.lblGrdName = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.ttMyMIS = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsMyMIS.SuspendLayout()
        CType(Me.grdMyMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udmMyMis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.pnMyMis.SuspendLayout()
        Me.cmsQuickDates.SuspendLayout()
        CType(Me.pbLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucMyMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvMyMIS
        '
        Me.tvMyMIS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMyMIS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMyMIS.ForeColor = System.Drawing.Color.Black
        Me.tvMyMIS.HideSelection = False
        Me.tvMyMIS.Location = New System.Drawing.Point(0, 19)
        Me.tvMyMIS.Name = "tvMyMIS"
        Me.tvMyMIS.Size = New System.Drawing.Size(174, 691)
        Me.tvMyMIS.TabIndex = 0
        '
        'lblProject
        '
        Me.lblProject.AutoSize = True
        Me.lblProject.Location = New System.Drawing.Point(30, 84)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(41, 13)
        Me.lblProject.TabIndex = 20
        Me.lblProject.Text = "Project"
        '
        'cboProject
        '
        Me.cboProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProject.ForeColor = System.Drawing.Color.Black
        Me.cboProject.FormattingEnabled = True
        Me.cboProject.Items.AddRange(New Object() {"<<All>>"})
        Me.cboProject.Location = New System.Drawing.Point(109, 81)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(226, 21)
        Me.cboProject.TabIndex = 19
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(379, 112)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 25
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(30, 118)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 21
        Me.lblFromDate.Text = "From Date"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(241, 114)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpToDate.TabIndex = 24
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(216, 118)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 22
        Me.lblToDate.Text = "To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(109, 114)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpFromDate.TabIndex = 23
        '
        'tsMyMIS
        '
        Me.tsMyMIS.BackColor = System.Drawing.Color.White
        Me.tsMyMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsMyMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsMyMIS.Name = "tsMyMIS"
        Me.tsMyMIS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMyMIS.Size = New System.Drawing.Size(1022, 36)
        Me.tsMyMIS.TabIndex = 15
        Me.tsMyMIS.Text = "ToolStrip"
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
        'grdMyMIS
        '
        Me.grdMyMIS.AllowUserToAddRows = False
        Me.grdMyMIS.AllowUserToDeleteRows = False
        Me.grdMyMIS.AllowUserToOrderColumns = True
        Me.grdMyMIS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMyMIS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMyMIS.BackgroundColor = System.Drawing.Color.White
        Me.grdMyMIS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMyMIS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdMyMIS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMyMIS.EnableHeadersVisualStyles = False
        Me.grdMyMIS.GridColor = System.Drawing.Color.Gray
        Me.grdMyMIS.Location = New System.Drawing.Point(33, 167)
        Me.grdMyMIS.MultiSelect = False
        Me.grdMyMIS.Name = "grdMyMIS"
        Me.grdMyMIS.ReadOnly = True
        Me.grdMyMIS.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMyMIS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdMyMIS.RowTemplate.Height = 18
        Me.grdMyMIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMyMIS.Size = New System.Drawing.Size(363, 425)
        Me.grdMyMIS.TabIndex = 26
        '
        'udmMyMis
        '
        Me.udmMyMis.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005
        Me.udmMyMis.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Vertical
        DockAreaPane1.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockableControlPane1.Control = Me.tvMyMIS
        DockableControlPane1.FlyoutSize = New System.Drawing.Size(156, -1)
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(0, 39, 280, 619)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.White
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.Name = "Verdana"
        Appearance25.FontData.SizeInPoints = 9.0!
        Appearance25.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.ActiveCaptionAppearance = Appearance25
        DockableControlPane1.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.White
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.FontData.Name = "Verdana"
        Appearance26.FontData.SizeInPoints = 9.0!
        Appearance26.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.Appearance = Appearance26
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.CaptionAppearance = Appearance27
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "My MIS"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(174, 710)
        Me.udmMyMis.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.udmMyMis.HostControl = Me
        Me.udmMyMis.ShowCloseButton = False
        Me.udmMyMis.ShowDisabledButtons = False
        Me.udmMyMis.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmMyMis.ShowPinButton = False
        Me.udmMyMis.SplitterBarWidth = 1
        Appearance28.BackColor = System.Drawing.Color.Silver
        Me.udmMyMis.UnpinnedTabAreaAppearance = Appearance28
        '
        '_frmMyMISUnpinnedTabAreaLeft
        '
        Me._frmMyMISUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMyMISUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmMyMISUnpinnedTabAreaLeft.Name = "_frmMyMISUnpinnedTabAreaLeft"
        Me._frmMyMISUnpinnedTabAreaLeft.Owner = Me.udmMyMis
        Me._frmMyMISUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmMyMISUnpinnedTabAreaLeft.TabIndex = 27
        '
        '_frmMyMISUnpinnedTabAreaRight
        '
        Me._frmMyMISUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMyMISUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmMyMISUnpinnedTabAreaRight.Name = "_frmMyMISUnpinnedTabAreaRight"
        Me._frmMyMISUnpinnedTabAreaRight.Owner = Me.udmMyMis
        Me._frmMyMISUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmMyMISUnpinnedTabAreaRight.TabIndex = 28
        '
        '_frmMyMISUnpinnedTabAreaTop
        '
        Me._frmMyMISUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMyMISUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmMyMISUnpinnedTabAreaTop.Name = "_frmMyMISUnpinnedTabAreaTop"
        Me._frmMyMISUnpinnedTabAreaTop.Owner = Me.udmMyMis
        Me._frmMyMISUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmMyMISUnpinnedTabAreaTop.TabIndex = 29
        '
        '_frmMyMISUnpinnedTabAreaBottom
        '
        Me._frmMyMISUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMyMISUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmMyMISUnpinnedTabAreaBottom.Name = "_frmMyMISUnpinnedTabAreaBottom"
        Me._frmMyMISUnpinnedTabAreaBottom.Owner = Me.udmMyMis
        Me._frmMyMISUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmMyMISUnpinnedTabAreaBottom.TabIndex = 30
        '
        '_frmMyMISAutoHideControl
        '
        Me._frmMyMISAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISAutoHideControl.Location = New System.Drawing.Point(21, 25)
        Me._frmMyMISAutoHideControl.Name = "_frmMyMISAutoHideControl"
        Me._frmMyMISAutoHideControl.Owner = Me.udmMyMis
        Me._frmMyMISAutoHideControl.Size = New System.Drawing.Size(157, 721)
        Me._frmMyMISAutoHideControl.TabIndex = 31
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmMyMis
        Me.WindowDockingArea1.Size = New System.Drawing.Size(175, 710)
        Me.WindowDockingArea1.TabIndex = 32
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.tvMyMIS)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.udmMyMis
        Me.DockableWindow2.Size = New System.Drawing.Size(174, 710)
        Me.DockableWindow2.TabIndex = 667
        '
        'pnMyMis
        '
        Me.pnMyMis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnMyMis.Controls.Add(Me.btnDates)
        Me.pnMyMis.Controls.Add(Me.btnEnlarge)
        Me.pnMyMis.Controls.Add(Me.pbLine)
        Me.pnMyMis.Controls.Add(Me.btnView)
        Me.pnMyMis.Controls.Add(Me.lblProject)
        Me.pnMyMis.Controls.Add(Me.ucMyMIS)
        Me.pnMyMis.Controls.Add(Me.dtpFromDate)
        Me.pnMyMis.Controls.Add(Me.cboProject)
        Me.pnMyMis.Controls.Add(Me.grdMyMIS)
        Me.pnMyMis.Controls.Add(Me.lblToDate)
        Me.pnMyMis.Controls.Add(Me.dtpToDate)
        Me.pnMyMis.Controls.Add(Me.btnShow)
        Me.pnMyMis.Controls.Add(Me.lblFromDate)
        Me.pnMyMis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnMyMis.Location = New System.Drawing.Point(175, 36)
        Me.pnMyMis.Name = "pnMyMis"
        Me.pnMyMis.Size = New System.Drawing.Size(847, 710)
        Me.pnMyMis.TabIndex = 35
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.cmsQuickDates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(341, 113)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 670
        Me.btnDates.Text = "Q"
        Me.ttMyMIS.SetToolTip(Me.btnDates, "Quick Link")
        Me.btnDates.UseVisualStyleBackColor = True
        '
        'cmsQuickDates
        '
        Me.cmsQuickDates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiThisWeek, Me.tsmiLastWeek, Me.tsmiThisMonth, Me.tsmiLastMonth, Me.tsmiThisYear, Me.tsmiLastYear})
        Me.cmsQuickDates.Name = "cmsQuickDates"
        Me.cmsQuickDates.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmsQuickDates.Size = New System.Drawing.Size(139, 136)
        '
        'tsmiThisWeek
        '
        Me.tsmiThisWeek.Name = "tsmiThisWeek"
        Me.tsmiThisWeek.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisWeek.Text = "This Week"
        '
        'tsmiLastWeek
        '
        Me.tsmiLastWeek.Name = "tsmiLastWeek"
        Me.tsmiLastWeek.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastWeek.Text = "Lask Week"
        '
        'tsmiThisMonth
        '
        Me.tsmiThisMonth.Name = "tsmiThisMonth"
        Me.tsmiThisMonth.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisMonth.Text = "This Month"
        '
        'tsmiLastMonth
        '
        Me.tsmiLastMonth.Name = "tsmiLastMonth"
        Me.tsmiLastMonth.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastMonth.Text = "Last Month"
        '
        'tsmiThisYear
        '
        Me.tsmiThisYear.Name = "tsmiThisYear"
        Me.tsmiThisYear.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisYear.Text = "This Year"
        '
        'tsmiLastYear
        '
        Me.tsmiLastYear.Name = "tsmiLastYear"
        Me.tsmiLastYear.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastYear.Text = "Last Year"
        '
        'btnEnlarge
        '
        Me.btnEnlarge.BackgroundImage = My.Resources.Resources.zoom
        Me.btnEnlarge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEnlarge.FlatAppearance.BorderSize = 0
        Me.btnEnlarge.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnEnlarge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnlarge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnlarge.Location = New System.Drawing.Point(722, 152)
        Me.btnEnlarge.Name = "btnEnlarge"
        Me.btnEnlarge.Size = New System.Drawing.Size(75, 34)
        Me.btnEnlarge.TabIndex = 669
        Me.btnEnlarge.Text = "      Zoom"
        Me.btnEnlarge.UseVisualStyleBackColor = True
        '
        'pbLine
        '
        Me.pbLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbLine.Location = New System.Drawing.Point(425, 167)
        Me.pbLine.Name = "pbLine"
        Me.pbLine.Size = New System.Drawing.Size(396, 3)
        Me.pbLine.TabIndex = 668
        Me.pbLine.TabStop = False
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Location = New System.Drawing.Point(341, 79)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 51
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        Me.btnView.Visible = False
        '
        'ucMyMIS
        '
        Me.ucMyMIS.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackColumnChart
        Me.ucMyMIS.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucMyMIS.Axis.PE = PaintElement2
        Me.ucMyMIS.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucMyMIS.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.X.LineThickness = 1
        Me.ucMyMIS.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMyMIS.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.X.MajorGridLines.Visible = True
        Me.ucMyMIS.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMyMIS.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.X.MinorGridLines.Visible = False
        Me.ucMyMIS.Axis.X.TickmarkInterval = 0.5
        Me.ucMyMIS.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMyMIS.Axis.X.Visible = True
        Me.ucMyMIS.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucMyMIS.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.X2.Labels.ItemFormatString = ""
        Me.ucMyMIS.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.X2.LineThickness = 1
        Me.ucMyMIS.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMyMIS.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.X2.MajorGridLines.Visible = True
        Me.ucMyMIS.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMyMIS.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.X2.MinorGridLines.Visible = False
        Me.ucMyMIS.Axis.X2.TickmarkInterval = 0.5
        Me.ucMyMIS.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMyMIS.Axis.X2.Visible = False
        Me.ucMyMIS.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucMyMIS.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Y.LineThickness = 1
        Me.ucMyMIS.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMyMIS.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Y.MajorGridLines.Visible = True
        Me.ucMyMIS.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMyMIS.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Y.MinorGridLines.Visible = False
        Me.ucMyMIS.Axis.Y.TickmarkInterval = 0.5
        Me.ucMyMIS.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMyMIS.Axis.Y.Visible = True
        Me.ucMyMIS.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucMyMIS.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucMyMIS.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Y2.LineThickness = 1
        Me.ucMyMIS.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMyMIS.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Y2.MajorGridLines.Visible = True
        Me.ucMyMIS.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMyMIS.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Y2.MinorGridLines.Visible = False
        Me.ucMyMIS.Axis.Y2.TickmarkInterval = 0.5
        Me.ucMyMIS.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMyMIS.Axis.Y2.Visible = False
        Me.ucMyMIS.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucMyMIS.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Z.LineThickness = 1
        Me.ucMyMIS.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMyMIS.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Z.MajorGridLines.Visible = True
        Me.ucMyMIS.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMyMIS.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Z.MinorGridLines.Visible = False
        Me.ucMyMIS.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMyMIS.Axis.Z.Visible = False
        Me.ucMyMIS.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucMyMIS.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucMyMIS.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMyMIS.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucMyMIS.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMyMIS.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMyMIS.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMyMIS.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMyMIS.Axis.Z2.LineThickness = 1
        Me.ucMyMIS.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMyMIS.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Z2.MajorGridLines.Visible = True
        Me.ucMyMIS.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMyMIS.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMyMIS.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.ShortDot
        Me.ucMyMIS.Axis.Z2.MinorGridLines.Visible = False
        Me.ucMyMIS.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMyMIS.Axis.Z2.Visible = False
        Me.ucMyMIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucMyMIS.Border.Color = System.Drawing.Color.Transparent
        Me.ucMyMIS.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucMyMIS.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucMyMIS.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucMyMIS.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucMyMIS.Effects.Effects.Add(GradientEffect2)
        Me.ucMyMIS.EmptyChartText = "Data Not Available. "
        Me.ucMyMIS.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucMyMIS.Legend.BorderColor = System.Drawing.Color.White
        Me.ucMyMIS.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
        Me.ucMyMIS.Legend.Visible = True
        Me.ucMyMIS.Location = New System.Drawing.Point(416, 167)
        Me.ucMyMIS.Name = "ucMyMIS"
        Me.ucMyMIS.Size = New System.Drawing.Size(405, 425)
        Me.ucMyMIS.TabIndex = 18
        Me.ucMyMIS.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucMyMIS.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucMyMIS.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'ugbDetails
        '
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance29
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2003Ribbon
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lblGrdName)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblName)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.CenterCenter
        Me.ugbDetails.Location = New System.Drawing.Point(175, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(847, 58)
        Me.ugbDetails.TabIndex = 666
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.White
        Me.lblMyRep.Location = New System.Drawing.Point(28, 11)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(67, 32)
        Me.lblMyRep.TabIndex = 666
        Me.lblMyRep.Text = "MIS"
        '
        'lblGrdName
        '
        Me.lblGrdName.AutoSize = True
        Me.lblGrdName.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrdName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblGrdName.Location = New System.Drawing.Point(630, 25)
        Me.lblGrdName.Name = "lblGrdName"
        Me.lblGrdName.Size = New System.Drawing.Size(0, 18)
        Me.lblGrdName.TabIndex = 663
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
        Me.btnNext.Location = New System.Drawing.Point(769, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(193, 11)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(54, 32)
        Me.lblName.TabIndex = 664
        Me.lblName.Text = "My"
        Me.lblName.Visible = False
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
        Me.btnPrev.Location = New System.Drawing.Point(595, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'frmMyMIS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmMyMISAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.pnMyMis)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsMyMIS)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMyMIS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My MIS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMyMIS.ResumeLayout(False)
        Me.tsMyMIS.PerformLayout()
        CType(Me.grdMyMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udmMyMis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.pnMyMis.ResumeLayout(False)
        Me.pnMyMis.PerformLayout()
        Me.cmsQuickDates.ResumeLayout(False)
        CType(Me.pbLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucMyMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMyMIS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvMyMIS As System.Windows.Forms.TreeView
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents grdMyMIS As System.Windows.Forms.DataGridView
    Friend WithEvents udmMyMis As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmMyMISAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents _frmMyMISUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyMISUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyMISUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyMISUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Private WithEvents ucMyMIS As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents pnMyMis As System.Windows.Forms.Panel
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblGrdName As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As System.Windows.Forms.Label
    Friend WithEvents pbLine As System.Windows.Forms.PictureBox
    Friend WithEvents btnEnlarge As System.Windows.Forms.Button
    Friend WithEvents btnDates As System.Windows.Forms.Button
    Friend WithEvents cmsQuickDates As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiThisWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttMyMIS As System.Windows.Forms.ToolTip
End Class
