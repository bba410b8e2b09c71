<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyReport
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane18 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("fe070f36-80a1-4683-bfbd-9508654d1405"))
        Dim DockableControlPane17 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("98713e2b-d4a6-438f-836b-dcdf5356b797"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("fe070f36-80a1-4683-bfbd-9508654d1405"), -1)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMyReport))
        Me.tvMyReports = New System.Windows.Forms.TreeView
        Me.tsMyReport = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnExExcel = New System.Windows.Forms.ToolStripButton
        Me.grdReports = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.btnExport = New System.Windows.Forms.Button
        Me.ExportExcel = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblMyRep = New System.Windows.Forms.Label
        Me.lblText = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.udmMyReport = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMyReportUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyReportUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyReportUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyReportUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyReportAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.tsMyReport.SuspendLayout()
        CType(Me.grdReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.udmMyReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvMyReports
        '
        Me.tvMyReports.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvMyReports.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMyReports.ForeColor = System.Drawing.Color.Black
        Me.tvMyReports.HideSelection = False
        Me.tvMyReports.Location = New System.Drawing.Point(0, 19)
        Me.tvMyReports.Name = "tvMyReports"
        Me.tvMyReports.Size = New System.Drawing.Size(216, 691)
        Me.tvMyReports.TabIndex = 15
        '
        'tsMyReport
        '
        Me.tsMyReport.BackColor = System.Drawing.Color.White
        Me.tsMyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.btnExExcel})
        Me.tsMyReport.Location = New System.Drawing.Point(0, 0)
        Me.tsMyReport.Name = "tsMyReport"
        Me.tsMyReport.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMyReport.Size = New System.Drawing.Size(1022, 36)
        Me.tsMyReport.TabIndex = 14
        Me.tsMyReport.Text = "ToolStrip"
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
        'btnExExcel
        '
        Me.btnExExcel.Image = My.Resources.Resources.excel
        Me.btnExExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExExcel.Name = "btnExExcel"
        Me.btnExExcel.Size = New System.Drawing.Size(86, 33)
        Me.btnExExcel.Text = "Export To Excel"
        Me.btnExExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdReports
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.grdReports.DisplayLayout.Appearance = Appearance1
        Me.grdReports.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.grdReports.DisplayLayout.CaptionAppearance = Appearance3
        Me.grdReports.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.grdReports.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.grdReports.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.grdReports.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.grdReports.DisplayLayout.GroupByBox.Hidden = True
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.Gray
        Appearance6.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.grdReports.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.grdReports.DisplayLayout.MaxColScrollRegions = 1
        Me.grdReports.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdReports.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.LightGray
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.grdReports.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.grdReports.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.grdReports.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdReports.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdReports.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.grdReports.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdReports.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdReports.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.grdReports.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdReports.DisplayLayout.Override.CellAppearance = Appearance10
        Me.grdReports.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdReports.DisplayLayout.Override.CellPadding = 0
        Me.grdReports.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.Gray
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.grdReports.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.SizeInPoints = 9.0!
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.TextHAlignAsString = "Left"
        Me.grdReports.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.grdReports.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdReports.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.grdReports.DisplayLayout.Override.RowAppearance = Appearance14
        Appearance12.BackColor = System.Drawing.Color.Silver
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grdReports.DisplayLayout.Override.RowSelectorAppearance = Appearance12
        Me.grdReports.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdReports.DisplayLayout.Override.TemplateAddRowAppearance = Appearance2
        Me.grdReports.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdReports.Location = New System.Drawing.Point(218, 89)
        Me.grdReports.Name = "grdReports"
        Me.grdReports.Size = New System.Drawing.Size(804, 596)
        Me.grdReports.TabIndex = 18
        Me.grdReports.Text = "UltraGrid1"
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(232, 13)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(138, 35)
        Me.btnExport.TabIndex = 21
        Me.btnExport.Text = "Export To Excel"
        Me.btnExport.UseVisualStyleBackColor = True
        Me.btnExport.Visible = False
        '
        'ugbDetails
        '
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance15
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.None
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lblText)
        Me.ugbDetails.Controls.Add(Me.btnExport)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblName)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance16
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopCenter
        Me.ugbDetails.Location = New System.Drawing.Point(218, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(804, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.White
        Me.lblMyRep.Location = New System.Drawing.Point(15, 12)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(106, 32)
        Me.lblMyRep.TabIndex = 665
        Me.lblMyRep.Text = "Report"
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblText.Location = New System.Drawing.Point(248, 24)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(478, 18)
        Me.lblText.TabIndex = 663
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.btnNext.Location = New System.Drawing.Point(718, 20)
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
        Me.lblName.Location = New System.Drawing.Point(161, 12)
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
        Me.btnPrev.Location = New System.Drawing.Point(454, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'udmMyReport
        '
        Me.udmMyReport.AnimationSpeed = Infragistics.Win.UltraWinDock.AnimationSpeed.Fast
        Me.udmMyReport.AutoHideDelay = 100
        Me.udmMyReport.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.None
        Me.udmMyReport.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.Windows7CaptionButton
        Me.udmMyReport.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Compact
        DockableControlPane17.Control = Me.tvMyReports
        DockableControlPane17.OriginalControlBounds = New System.Drawing.Rectangle(0, 25, 217, 721)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.FontData.Name = "Verdana"
        Appearance17.FontData.SizeInPoints = 9.0!
        Appearance17.ForeColor = System.Drawing.Color.White
        DockableControlPane17.Settings.ActiveCaptionAppearance = Appearance17
        DockableControlPane17.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane17.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance18.FontData.Name = "Verdana"
        Appearance18.FontData.SizeInPoints = 9.0!
        Appearance18.ForeColor = System.Drawing.Color.White
        DockableControlPane17.Settings.Appearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        DockableControlPane17.Settings.CaptionAppearance = Appearance19
        DockableControlPane17.Size = New System.Drawing.Size(100, 100)
        DockableControlPane17.Text = "My Report"
        DockAreaPane18.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane17})
        DockAreaPane18.Size = New System.Drawing.Size(216, 710)
        Me.udmMyReport.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane18})
        Me.udmMyReport.HostControl = Me
        Me.udmMyReport.ShowCloseButton = False
        Me.udmMyReport.ShowDisabledButtons = False
        Me.udmMyReport.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmMyReport.ShowPinButton = False
        Appearance20.BackColor = System.Drawing.Color.LightGray
        Me.udmMyReport.SplitterBarAppearance = Appearance20
        Me.udmMyReport.SplitterBarWidth = 2
        Appearance21.BackColor = System.Drawing.Color.Silver
        Me.udmMyReport.UnpinnedTabAreaAppearance = Appearance21
        Me.udmMyReport.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.IE7Selection
        '
        '_frmMyReportUnpinnedTabAreaLeft
        '
        Me._frmMyReportUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMyReportUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyReportUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmMyReportUnpinnedTabAreaLeft.Name = "_frmMyReportUnpinnedTabAreaLeft"
        Me._frmMyReportUnpinnedTabAreaLeft.Owner = Me.udmMyReport
        Me._frmMyReportUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmMyReportUnpinnedTabAreaLeft.TabIndex = 668
        '
        '_frmMyReportUnpinnedTabAreaRight
        '
        Me._frmMyReportUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMyReportUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyReportUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmMyReportUnpinnedTabAreaRight.Name = "_frmMyReportUnpinnedTabAreaRight"
        Me._frmMyReportUnpinnedTabAreaRight.Owner = Me.udmMyReport
        Me._frmMyReportUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmMyReportUnpinnedTabAreaRight.TabIndex = 669
        '
        '_frmMyReportUnpinnedTabAreaTop
        '
        Me._frmMyReportUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMyReportUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyReportUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmMyReportUnpinnedTabAreaTop.Name = "_frmMyReportUnpinnedTabAreaTop"
        Me._frmMyReportUnpinnedTabAreaTop.Owner = Me.udmMyReport
        Me._frmMyReportUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmMyReportUnpinnedTabAreaTop.TabIndex = 670
        '
        '_frmMyReportUnpinnedTabAreaBottom
        '
        Me._frmMyReportUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMyReportUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyReportUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmMyReportUnpinnedTabAreaBottom.Name = "_frmMyReportUnpinnedTabAreaBottom"
        Me._frmMyReportUnpinnedTabAreaBottom.Owner = Me.udmMyReport
        Me._frmMyReportUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmMyReportUnpinnedTabAreaBottom.TabIndex = 671
        '
        '_frmMyReportAutoHideControl
        '
        Me._frmMyReportAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyReportAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmMyReportAutoHideControl.Name = "_frmMyReportAutoHideControl"
        Me._frmMyReportAutoHideControl.Owner = Me.udmMyReport
        Me._frmMyReportAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmMyReportAutoHideControl.TabIndex = 672
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmMyReport
        Me.WindowDockingArea1.Size = New System.Drawing.Size(218, 710)
        Me.WindowDockingArea1.TabIndex = 673
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvMyReports)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmMyReport
        Me.DockableWindow1.Size = New System.Drawing.Size(216, 710)
        Me.DockableWindow1.TabIndex = 674
        '
        'frmMyReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmMyReportAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.grdReports)
        Me.Controls.Add(Me._frmMyReportUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMyReportUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMyReportUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMyReportUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsMyReport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMyReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMyReport.ResumeLayout(False)
        Me.tsMyReport.PerformLayout()
        CType(Me.grdReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.udmMyReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMyReport As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvMyReports As System.Windows.Forms.TreeView
    Friend WithEvents grdReports As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents ExportExcel As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As System.Windows.Forms.Label
    Friend WithEvents btnExExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents udmMyReport As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmMyReportAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmMyReportUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyReportUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyReportUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyReportUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
End Class
