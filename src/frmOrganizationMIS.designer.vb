<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrganizationMIS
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
        Dim PaintElement As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("50d132f1-9402-4b72-8bba-f482289ebdc9"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("6ea8fee4-9528-4e2c-9853-8d1c0989682c"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("50d132f1-9402-4b72-8bba-f482289ebdc9"), -1)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tvOrgMIS = New System.Windows.Forms.TreeView
        Me.tsOrgMIS = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.lblProject = New System.Windows.Forms.Label
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.ucOrgMIS = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grdOrgMIS = New System.Windows.Forms.DataGridView
        Me.udmOrgMIS = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmOrganizationMISUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmOrganizationMISUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmOrganizationMISUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmOrganizationMISUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmOrganizationMISAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.pnlOrgMIS = New System.Windows.Forms.Panel
        Me.btnDates = New System.Windows.Forms.Button
        Me.cmsQuickDates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiThisWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastYear = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEnlarge = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnView = New System.Windows.Forms.Button
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblMyRep = New System.Windows.Forms.Label
        Me.lblGrdName = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.ttORGMIS = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsOrgMIS.SuspendLayout()
        CType(Me.ucOrgMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOrgMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udmOrgMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.pnlOrgMIS.SuspendLayout()
        Me.cmsQuickDates.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvOrgMIS
        '
        Me.tvOrgMIS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvOrgMIS.ForeColor = System.Drawing.Color.Black
        Me.tvOrgMIS.HideSelection = False
        Me.tvOrgMIS.Location = New System.Drawing.Point(0, 19)
        Me.tvOrgMIS.Name = "tvOrgMIS"
        Me.tvOrgMIS.Size = New System.Drawing.Size(174, 691)
        Me.tvOrgMIS.TabIndex = 19
        '
        'tsOrgMIS
        '
        Me.tsOrgMIS.BackColor = System.Drawing.Color.White
        Me.tsOrgMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsOrgMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsOrgMIS.Name = "tsOrgMIS"
        Me.tsOrgMIS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsOrgMIS.Size = New System.Drawing.Size(1022, 36)
        Me.tsOrgMIS.TabIndex = 20
        Me.tsOrgMIS.Text = "ToolStrip"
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
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(30, 101)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(53, 13)
        Me.lblEmployee.TabIndex = 45
        Me.lblEmployee.Text = "Employee"
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(106, 98)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(225, 21)
        Me.cboEmployee.TabIndex = 44
        '
        'lblProject
        '
        Me.lblProject.AutoSize = True
        Me.lblProject.Location = New System.Drawing.Point(30, 74)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(41, 13)
        Me.lblProject.TabIndex = 38
        Me.lblProject.Text = "Project"
        '
        'cboProject
        '
        Me.cboProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProject.ForeColor = System.Drawing.Color.Black
        Me.cboProject.FormattingEnabled = True
        Me.cboProject.Items.AddRange(New Object() {"<<All>>"})
        Me.cboProject.Location = New System.Drawing.Point(106, 71)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(225, 21)
        Me.cboProject.TabIndex = 37
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(379, 123)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 43
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(30, 129)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 39
        Me.lblFromDate.Text = "From Date"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(237, 125)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpToDate.TabIndex = 42
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(212, 129)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 40
        Me.lblToDate.Text = "To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(106, 125)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpFromDate.TabIndex = 41
        '
        'ucOrgMIS
        '
        Me.ucOrgMIS.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucOrgMIS.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucOrgMIS.Axis.PE = PaintElement
        Me.ucOrgMIS.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucOrgMIS.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.X.LineThickness = 1
        Me.ucOrgMIS.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOrgMIS.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.X.MajorGridLines.Visible = True
        Me.ucOrgMIS.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOrgMIS.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.X.MinorGridLines.Visible = False
        Me.ucOrgMIS.Axis.X.TickmarkInterval = 0.5
        Me.ucOrgMIS.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOrgMIS.Axis.X.Visible = True
        Me.ucOrgMIS.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucOrgMIS.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.X2.Labels.ItemFormatString = ""
        Me.ucOrgMIS.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.X2.LineThickness = 1
        Me.ucOrgMIS.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOrgMIS.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.X2.MajorGridLines.Visible = True
        Me.ucOrgMIS.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOrgMIS.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.X2.MinorGridLines.Visible = False
        Me.ucOrgMIS.Axis.X2.TickmarkInterval = 0.5
        Me.ucOrgMIS.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOrgMIS.Axis.X2.Visible = False
        Me.ucOrgMIS.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucOrgMIS.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucOrgMIS.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Y.LineThickness = 1
        Me.ucOrgMIS.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOrgMIS.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Y.MajorGridLines.Visible = True
        Me.ucOrgMIS.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOrgMIS.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Y.MinorGridLines.Visible = False
        Me.ucOrgMIS.Axis.Y.TickmarkInterval = 0.5
        Me.ucOrgMIS.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOrgMIS.Axis.Y.Visible = True
        Me.ucOrgMIS.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucOrgMIS.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucOrgMIS.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Y2.LineThickness = 1
        Me.ucOrgMIS.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOrgMIS.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Y2.MajorGridLines.Visible = True
        Me.ucOrgMIS.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOrgMIS.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Y2.MinorGridLines.Visible = False
        Me.ucOrgMIS.Axis.Y2.TickmarkInterval = 0.5
        Me.ucOrgMIS.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOrgMIS.Axis.Y2.Visible = False
        Me.ucOrgMIS.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucOrgMIS.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Z.LineThickness = 1
        Me.ucOrgMIS.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOrgMIS.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Z.MajorGridLines.Visible = True
        Me.ucOrgMIS.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOrgMIS.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Z.MinorGridLines.Visible = False
        Me.ucOrgMIS.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOrgMIS.Axis.Z.Visible = False
        Me.ucOrgMIS.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucOrgMIS.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucOrgMIS.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOrgMIS.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucOrgMIS.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOrgMIS.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOrgMIS.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOrgMIS.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOrgMIS.Axis.Z2.LineThickness = 1
        Me.ucOrgMIS.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOrgMIS.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Z2.MajorGridLines.Visible = True
        Me.ucOrgMIS.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOrgMIS.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOrgMIS.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOrgMIS.Axis.Z2.MinorGridLines.Visible = False
        Me.ucOrgMIS.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOrgMIS.Axis.Z2.Visible = False
        Me.ucOrgMIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucOrgMIS.Border.Color = System.Drawing.Color.Transparent
        Me.ucOrgMIS.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucOrgMIS.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucOrgMIS.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucOrgMIS.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucOrgMIS.Effects.Effects.Add(New Infragistics.UltraChart.Resources.Appearance.GradientEffect)
        Me.ucOrgMIS.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucOrgMIS.Legend.BorderColor = System.Drawing.Color.White
        Me.ucOrgMIS.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
        Me.ucOrgMIS.Legend.Visible = True
        Me.ucOrgMIS.Location = New System.Drawing.Point(416, 167)
        Me.ucOrgMIS.Name = "ucOrgMIS"
        Me.ucOrgMIS.Size = New System.Drawing.Size(405, 425)
        Me.ucOrgMIS.TabIndex = 48
        Me.ucOrgMIS.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucOrgMIS.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucOrgMIS.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'grdOrgMIS
        '
        Me.grdOrgMIS.AllowUserToAddRows = False
        Me.grdOrgMIS.AllowUserToDeleteRows = False
        Me.grdOrgMIS.AllowUserToOrderColumns = True
        Me.grdOrgMIS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOrgMIS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdOrgMIS.BackgroundColor = System.Drawing.Color.White
        Me.grdOrgMIS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOrgMIS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdOrgMIS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOrgMIS.EnableHeadersVisualStyles = False
        Me.grdOrgMIS.GridColor = System.Drawing.Color.Gray
        Me.grdOrgMIS.Location = New System.Drawing.Point(33, 167)
        Me.grdOrgMIS.MultiSelect = False
        Me.grdOrgMIS.Name = "grdOrgMIS"
        Me.grdOrgMIS.ReadOnly = True
        Me.grdOrgMIS.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOrgMIS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdOrgMIS.RowTemplate.Height = 18
        Me.grdOrgMIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrgMIS.Size = New System.Drawing.Size(363, 425)
        Me.grdOrgMIS.TabIndex = 47
        Me.grdOrgMIS.TabStop = False
        '
        'udmOrgMIS
        '
        Me.udmOrgMIS.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.udmOrgMIS.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Text
        DockableControlPane1.Control = Me.tvOrgMIS
        DockableControlPane1.FlyoutSize = New System.Drawing.Size(156, -1)
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(0, 39, 222, 633)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.Name = "Verdana"
        Appearance1.FontData.SizeInPoints = 9.0!
        Appearance1.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.ActiveCaptionAppearance = Appearance1
        DockableControlPane1.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.Name = "Verdana"
        Appearance2.FontData.SizeInPoints = 9.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.CaptionAppearance = Appearance3
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Organization MIS"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(174, 710)
        Me.udmOrgMIS.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.udmOrgMIS.HostControl = Me
        Me.udmOrgMIS.ShowCloseButton = False
        Me.udmOrgMIS.ShowDisabledButtons = False
        Me.udmOrgMIS.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[True]
        Me.udmOrgMIS.ShowPinButton = False
        Me.udmOrgMIS.SplitterBarWidth = 1
        Appearance4.BackColor = System.Drawing.Color.Silver
        Me.udmOrgMIS.UnpinnedTabAreaAppearance = Appearance4
        '
        '_frmOrganizationMISUnpinnedTabAreaLeft
        '
        Me._frmOrganizationMISUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmOrganizationMISUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmOrganizationMISUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmOrganizationMISUnpinnedTabAreaLeft.Name = "_frmOrganizationMISUnpinnedTabAreaLeft"
        Me._frmOrganizationMISUnpinnedTabAreaLeft.Owner = Me.udmOrgMIS
        Me._frmOrganizationMISUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmOrganizationMISUnpinnedTabAreaLeft.TabIndex = 52
        '
        '_frmOrganizationMISUnpinnedTabAreaRight
        '
        Me._frmOrganizationMISUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmOrganizationMISUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmOrganizationMISUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmOrganizationMISUnpinnedTabAreaRight.Name = "_frmOrganizationMISUnpinnedTabAreaRight"
        Me._frmOrganizationMISUnpinnedTabAreaRight.Owner = Me.udmOrgMIS
        Me._frmOrganizationMISUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmOrganizationMISUnpinnedTabAreaRight.TabIndex = 53
        '
        '_frmOrganizationMISUnpinnedTabAreaTop
        '
        Me._frmOrganizationMISUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmOrganizationMISUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmOrganizationMISUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmOrganizationMISUnpinnedTabAreaTop.Name = "_frmOrganizationMISUnpinnedTabAreaTop"
        Me._frmOrganizationMISUnpinnedTabAreaTop.Owner = Me.udmOrgMIS
        Me._frmOrganizationMISUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmOrganizationMISUnpinnedTabAreaTop.TabIndex = 54
        '
        '_frmOrganizationMISUnpinnedTabAreaBottom
        '
        Me._frmOrganizationMISUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmOrganizationMISUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmOrganizationMISUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmOrganizationMISUnpinnedTabAreaBottom.Name = "_frmOrganizationMISUnpinnedTabAreaBottom"
        Me._frmOrganizationMISUnpinnedTabAreaBottom.Owner = Me.udmOrgMIS
        Me._frmOrganizationMISUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmOrganizationMISUnpinnedTabAreaBottom.TabIndex = 55
        '
        '_frmOrganizationMISAutoHideControl
        '
        Me._frmOrganizationMISAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmOrganizationMISAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmOrganizationMISAutoHideControl.Name = "_frmOrganizationMISAutoHideControl"
        Me._frmOrganizationMISAutoHideControl.Owner = Me.udmOrgMIS
        Me._frmOrganizationMISAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmOrganizationMISAutoHideControl.TabIndex = 56
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmOrgMIS
        Me.WindowDockingArea1.Size = New System.Drawing.Size(175, 710)
        Me.WindowDockingArea1.TabIndex = 57
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvOrgMIS)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmOrgMIS
        Me.DockableWindow1.Size = New System.Drawing.Size(174, 710)
        Me.DockableWindow1.TabIndex = 670
        '
        'pnlOrgMIS
        '
        Me.pnlOrgMIS.Controls.Add(Me.btnDates)
        Me.pnlOrgMIS.Controls.Add(Me.btnEnlarge)
        Me.pnlOrgMIS.Controls.Add(Me.PictureBox1)
        Me.pnlOrgMIS.Controls.Add(Me.btnView)
        Me.pnlOrgMIS.Controls.Add(Me.lblProject)
        Me.pnlOrgMIS.Controls.Add(Me.dtpFromDate)
        Me.pnlOrgMIS.Controls.Add(Me.ucOrgMIS)
        Me.pnlOrgMIS.Controls.Add(Me.lblFromDate)
        Me.pnlOrgMIS.Controls.Add(Me.grdOrgMIS)
        Me.pnlOrgMIS.Controls.Add(Me.btnShow)
        Me.pnlOrgMIS.Controls.Add(Me.cboProject)
        Me.pnlOrgMIS.Controls.Add(Me.dtpToDate)
        Me.pnlOrgMIS.Controls.Add(Me.lblEmployee)
        Me.pnlOrgMIS.Controls.Add(Me.lblToDate)
        Me.pnlOrgMIS.Controls.Add(Me.cboEmployee)
        Me.pnlOrgMIS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOrgMIS.Location = New System.Drawing.Point(175, 36)
        Me.pnlOrgMIS.Name = "pnlOrgMIS"
        Me.pnlOrgMIS.Size = New System.Drawing.Size(847, 710)
        Me.pnlOrgMIS.TabIndex = 58
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.cmsQuickDates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(341, 124)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 673
        Me.btnDates.Text = "Q"
        Me.ttORGMIS.SetToolTip(Me.btnDates, "Quick Link")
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
        Me.btnEnlarge.TabIndex = 672
        Me.btnEnlarge.Text = "      Zoom"
        Me.btnEnlarge.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(425, 167)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(396, 3)
        Me.PictureBox1.TabIndex = 671
        Me.PictureBox1.TabStop = False
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Location = New System.Drawing.Point(341, 69)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 52
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        Me.btnView.Visible = False
        '
        'ugbDetails
        '
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance5
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lblGrdName)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblName)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance6
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.ugbDetails.Location = New System.Drawing.Point(175, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(847, 58)
        Me.ugbDetails.TabIndex = 669
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(85, 11)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(89, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "(Org)"
        '
        'lblGrdName
        '
        Me.lblGrdName.AutoSize = True
        Me.lblGrdName.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrdName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblGrdName.Location = New System.Drawing.Point(573, 25)
        Me.lblGrdName.Name = "lblGrdName"
        Me.lblGrdName.Size = New System.Drawing.Size(0, 18)
        Me.lblGrdName.TabIndex = 663
        Me.lblGrdName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblName.Location = New System.Drawing.Point(27, 11)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(67, 32)
        Me.lblName.TabIndex = 664
        Me.lblName.Text = "MIS"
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
        'frmOrganizationMIS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmOrganizationMISAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.pnlOrgMIS)
        Me.Controls.Add(Me._frmOrganizationMISUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmOrganizationMISUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmOrganizationMISUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmOrganizationMISUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsOrgMIS)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmOrganizationMIS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Organization MIS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsOrgMIS.ResumeLayout(False)
        Me.tsOrgMIS.PerformLayout()
        CType(Me.ucOrgMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOrgMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udmOrgMIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.pnlOrgMIS.ResumeLayout(False)
        Me.pnlOrgMIS.PerformLayout()
        Me.cmsQuickDates.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvOrgMIS As System.Windows.Forms.TreeView
    Friend WithEvents tsOrgMIS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Private WithEvents ucOrgMIS As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents grdOrgMIS As System.Windows.Forms.DataGridView
    Friend WithEvents udmOrgMIS As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmOrganizationMISAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents _frmOrganizationMISUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmOrganizationMISUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmOrganizationMISUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmOrganizationMISUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents pnlOrgMIS As System.Windows.Forms.Panel
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblGrdName As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnEnlarge As System.Windows.Forms.Button
    Friend WithEvents btnDates As System.Windows.Forms.Button
    Friend WithEvents cmsQuickDates As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiThisWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttORGMIS As System.Windows.Forms.ToolTip
End Class
