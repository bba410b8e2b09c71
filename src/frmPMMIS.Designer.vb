<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPMMIS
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
        Dim PaintElement1 As New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect1 As New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim DataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DockAreaPane2 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("c6e6f5b6-b567-4aad-8711-b8fd2593b41a"))
        Dim DockableControlPane2 As New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("41051089-6436-4b57-a6d9-9f05380b29e2"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("c6e6f5b6-b567-4aad-8711-b8fd2593b41a"), -1)
        Dim Appearance14 As New Infragistics.Win.Appearance
        Dim Appearance15 As New Infragistics.Win.Appearance
        Dim Appearance16 As New Infragistics.Win.Appearance
        Dim Appearance17 As New Infragistics.Win.Appearance
        Dim Appearance18 As New Infragistics.Win.Appearance
        Dim Appearance20 As New Infragistics.Win.Appearance
        Me.tvPMMIS = New System.Windows.Forms.TreeView
        Me.tsPMMIS = New System.Windows.Forms.ToolStrip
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
        Me.ucPMMIS = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grdPMMIS = New System.Windows.Forms.DataGridView
        Me.udmPMMIS = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmPMMISUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMMISUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMMISUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMMISUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmPMMISAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.pnlPMMIS = New System.Windows.Forms.Panel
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
        Me.ttPMMIS = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsPMMIS.SuspendLayout()
        CType(Me.ucPMMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPMMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udmPMMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.pnlPMMIS.SuspendLayout()
        Me.cmsQuickDates.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvPMMIS
        '
        Me.tvPMMIS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPMMIS.ForeColor = System.Drawing.Color.Black
        Me.tvPMMIS.HideSelection = False
        Me.tvPMMIS.Location = New System.Drawing.Point(0, 19)
        Me.tvPMMIS.Name = "tvPMMIS"
        Me.tvPMMIS.Size = New System.Drawing.Size(174, 691)
        Me.tvPMMIS.TabIndex = 19
        '
        'tsPMMIS
        '
        Me.tsPMMIS.BackColor = System.Drawing.Color.White
        Me.tsPMMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsPMMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsPMMIS.Name = "tsPMMIS"
        Me.tsPMMIS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPMMIS.Size = New System.Drawing.Size(1022, 36)
        Me.tsPMMIS.TabIndex = 16
        Me.tsPMMIS.Text = "ToolStrip"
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
        Me.lblEmployee.Location = New System.Drawing.Point(30, 103)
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
        Me.cboEmployee.Location = New System.Drawing.Point(108, 100)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(225, 21)
        Me.cboEmployee.TabIndex = 44
        '
        'lblProject
        '
        Me.lblProject.AutoSize = True
        Me.lblProject.Location = New System.Drawing.Point(30, 76)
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
        Me.cboProject.Location = New System.Drawing.Point(108, 73)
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
        Me.btnShow.Location = New System.Drawing.Point(379, 125)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 43
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(30, 131)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 39
        Me.lblFromDate.Text = "From Date"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(239, 127)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpToDate.TabIndex = 42
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(214, 131)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 40
        Me.lblToDate.Text = "To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(108, 127)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpFromDate.TabIndex = 41
        '
        'ucPMMIS
        '
        Me.ucPMMIS.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPMMIS.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPMMIS.Axis.PE = PaintElement1
        Me.ucPMMIS.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPMMIS.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.X.LineThickness = 1
        Me.ucPMMIS.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPMMIS.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.X.MajorGridLines.Visible = True
        Me.ucPMMIS.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPMMIS.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.X.MinorGridLines.Visible = False
        Me.ucPMMIS.Axis.X.TickmarkInterval = 0.5
        Me.ucPMMIS.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPMMIS.Axis.X.Visible = True
        Me.ucPMMIS.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPMMIS.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPMMIS.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.X2.LineThickness = 1
        Me.ucPMMIS.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPMMIS.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.X2.MajorGridLines.Visible = True
        Me.ucPMMIS.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPMMIS.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.X2.MinorGridLines.Visible = False
        Me.ucPMMIS.Axis.X2.TickmarkInterval = 0.5
        Me.ucPMMIS.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPMMIS.Axis.X2.Visible = False
        Me.ucPMMIS.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPMMIS.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Y.LineThickness = 1
        Me.ucPMMIS.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPMMIS.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Y.MajorGridLines.Visible = True
        Me.ucPMMIS.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPMMIS.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Y.MinorGridLines.Visible = False
        Me.ucPMMIS.Axis.Y.TickmarkInterval = 0.5
        Me.ucPMMIS.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPMMIS.Axis.Y.Visible = True
        Me.ucPMMIS.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPMMIS.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPMMIS.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Y2.LineThickness = 1
        Me.ucPMMIS.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPMMIS.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPMMIS.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPMMIS.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPMMIS.Axis.Y2.TickmarkInterval = 0.5
        Me.ucPMMIS.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPMMIS.Axis.Y2.Visible = False
        Me.ucPMMIS.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPMMIS.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Z.LineThickness = 1
        Me.ucPMMIS.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPMMIS.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Z.MajorGridLines.Visible = True
        Me.ucPMMIS.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPMMIS.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Z.MinorGridLines.Visible = False
        Me.ucPMMIS.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPMMIS.Axis.Z.Visible = False
        Me.ucPMMIS.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPMMIS.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPMMIS.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPMMIS.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPMMIS.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPMMIS.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.[Auto]
        Me.ucPMMIS.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPMMIS.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPMMIS.Axis.Z2.LineThickness = 1
        Me.ucPMMIS.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPMMIS.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPMMIS.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPMMIS.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPMMIS.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPMMIS.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPMMIS.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPMMIS.Axis.Z2.Visible = False
        Me.ucPMMIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPMMIS.Border.Color = System.Drawing.Color.Transparent
        Me.ucPMMIS.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPMMIS.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucPMMIS.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucPMMIS.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.ucPMMIS.Effects.Effects.Add(GradientEffect1)
        Me.ucPMMIS.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPMMIS.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPMMIS.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Left
        Me.ucPMMIS.Legend.Visible = True
        Me.ucPMMIS.Location = New System.Drawing.Point(416, 167)
        Me.ucPMMIS.Name = "ucPMMIS"
        Me.ucPMMIS.Size = New System.Drawing.Size(405, 425)
        Me.ucPMMIS.TabIndex = 48
        Me.ucPMMIS.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPMMIS.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucPMMIS.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'grdPMMIS
        '
        Me.grdPMMIS.AllowUserToAddRows = False
        Me.grdPMMIS.AllowUserToDeleteRows = False
        Me.grdPMMIS.AllowUserToOrderColumns = True
        Me.grdPMMIS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPMMIS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPMMIS.BackgroundColor = System.Drawing.Color.White
        Me.grdPMMIS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPMMIS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPMMIS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPMMIS.EnableHeadersVisualStyles = False
        Me.grdPMMIS.GridColor = System.Drawing.Color.Gray
        Me.grdPMMIS.Location = New System.Drawing.Point(33, 167)
        Me.grdPMMIS.MultiSelect = False
        Me.grdPMMIS.Name = "grdPMMIS"
        Me.grdPMMIS.ReadOnly = True
        Me.grdPMMIS.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPMMIS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdPMMIS.RowTemplate.Height = 18
        Me.grdPMMIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPMMIS.Size = New System.Drawing.Size(363, 425)
        Me.grdPMMIS.TabIndex = 47
        Me.grdPMMIS.TabStop = False
        '
        'udmPMMIS
        '
        Me.udmPMMIS.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.udmPMMIS.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.[Small]
        DockableControlPane2.Control = Me.tvPMMIS
        DockableControlPane2.FlyoutSize = New System.Drawing.Size(156, -1)
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(0, 39, 222, 633)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.FontData.Name = "Verdana"
        Appearance14.FontData.SizeInPoints = 9.0!
        Appearance14.ForeColor = System.Drawing.Color.White
        DockableControlPane2.Settings.ActiveCaptionAppearance = Appearance14
        DockableControlPane2.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.FontData.Name = "Verdana"
        Appearance15.FontData.SizeInPoints = 9.0!
        Appearance15.ForeColor = System.Drawing.Color.White
        DockableControlPane2.Settings.Appearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.ForeColor = System.Drawing.Color.White
        DockableControlPane2.Settings.CaptionAppearance = Appearance16
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "Project Manager MIS"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
        DockAreaPane2.Size = New System.Drawing.Size(174, 710)
        Me.udmPMMIS.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane2})
        Me.udmPMMIS.HostControl = Me
        Me.udmPMMIS.ShowCloseButton = False
        Me.udmPMMIS.ShowDisabledButtons = False
        Me.udmPMMIS.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmPMMIS.ShowPinButton = False
        Me.udmPMMIS.SplitterBarWidth = 1
        Appearance17.BackColor = System.Drawing.Color.Silver
        Me.udmPMMIS.UnpinnedTabAreaAppearance = Appearance17
        '
        '_frmPMMISUnpinnedTabAreaLeft
        '
        Me._frmPMMISUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmPMMISUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMMISUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmPMMISUnpinnedTabAreaLeft.Name = "_frmPMMISUnpinnedTabAreaLeft"
        Me._frmPMMISUnpinnedTabAreaLeft.Owner = Me.udmPMMIS
        Me._frmPMMISUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmPMMISUnpinnedTabAreaLeft.TabIndex = 50
        '
        '_frmPMMISUnpinnedTabAreaRight
        '
        Me._frmPMMISUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmPMMISUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMMISUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmPMMISUnpinnedTabAreaRight.Name = "_frmPMMISUnpinnedTabAreaRight"
        Me._frmPMMISUnpinnedTabAreaRight.Owner = Me.udmPMMIS
        Me._frmPMMISUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmPMMISUnpinnedTabAreaRight.TabIndex = 51
        '
        '_frmPMMISUnpinnedTabAreaTop
        '
        Me._frmPMMISUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmPMMISUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMMISUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmPMMISUnpinnedTabAreaTop.Name = "_frmPMMISUnpinnedTabAreaTop"
        Me._frmPMMISUnpinnedTabAreaTop.Owner = Me.udmPMMIS
        Me._frmPMMISUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmPMMISUnpinnedTabAreaTop.TabIndex = 52
        '
        '_frmPMMISUnpinnedTabAreaBottom
        '
        Me._frmPMMISUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmPMMISUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMMISUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmPMMISUnpinnedTabAreaBottom.Name = "_frmPMMISUnpinnedTabAreaBottom"
        Me._frmPMMISUnpinnedTabAreaBottom.Owner = Me.udmPMMIS
        Me._frmPMMISUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmPMMISUnpinnedTabAreaBottom.TabIndex = 53
        '
        '_frmPMMISAutoHideControl
        '
        Me._frmPMMISAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPMMISAutoHideControl.Location = New System.Drawing.Point(21, 25)
        Me._frmPMMISAutoHideControl.Name = "_frmPMMISAutoHideControl"
        Me._frmPMMISAutoHideControl.Owner = Me.udmPMMIS
        Me._frmPMMISAutoHideControl.Size = New System.Drawing.Size(157, 721)
        Me._frmPMMISAutoHideControl.TabIndex = 54
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmPMMIS
        Me.WindowDockingArea1.Size = New System.Drawing.Size(175, 710)
        Me.WindowDockingArea1.TabIndex = 55
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvPMMIS)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmPMMIS
        Me.DockableWindow1.Size = New System.Drawing.Size(174, 710)
        Me.DockableWindow1.TabIndex = 668
        '
        'pnlPMMIS
        '
        Me.pnlPMMIS.Controls.Add(Me.btnDates)
        Me.pnlPMMIS.Controls.Add(Me.btnEnlarge)
        Me.pnlPMMIS.Controls.Add(Me.PictureBox1)
        Me.pnlPMMIS.Controls.Add(Me.btnView)
        Me.pnlPMMIS.Controls.Add(Me.lblProject)
        Me.pnlPMMIS.Controls.Add(Me.ucPMMIS)
        Me.pnlPMMIS.Controls.Add(Me.lblFromDate)
        Me.pnlPMMIS.Controls.Add(Me.grdPMMIS)
        Me.pnlPMMIS.Controls.Add(Me.cboProject)
        Me.pnlPMMIS.Controls.Add(Me.dtpFromDate)
        Me.pnlPMMIS.Controls.Add(Me.cboEmployee)
        Me.pnlPMMIS.Controls.Add(Me.btnShow)
        Me.pnlPMMIS.Controls.Add(Me.lblToDate)
        Me.pnlPMMIS.Controls.Add(Me.lblEmployee)
        Me.pnlPMMIS.Controls.Add(Me.dtpToDate)
        Me.pnlPMMIS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPMMIS.Location = New System.Drawing.Point(175, 36)
        Me.pnlPMMIS.Name = "pnlPMMIS"
        Me.pnlPMMIS.Size = New System.Drawing.Size(847, 710)
        Me.pnlPMMIS.TabIndex = 57
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.cmsQuickDates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(339, 126)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 671
        Me.btnDates.Text = "Q"
        Me.ttPMMIS.SetToolTip(Me.btnDates, "Quick Link")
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
        Me.btnEnlarge.TabIndex = 670
        Me.btnEnlarge.Text = "      Zoom"
        Me.btnEnlarge.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(425, 167)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(396, 3)
        Me.PictureBox1.TabIndex = 669
        Me.PictureBox1.TabStop = False
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Location = New System.Drawing.Point(341, 71)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 52
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        Me.btnView.Visible = False
        '
        'ugbDetails
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance18
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rounded4
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lblGrdName)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblName)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance20
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.InsetFromTopLeft
        Me.ugbDetails.Location = New System.Drawing.Point(175, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(847, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(86, 9)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(78, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "(PM)"
        '
        'lblGrdName
        '
        Me.lblGrdName.AutoSize = True
        Me.lblGrdName.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrdName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblGrdName.Location = New System.Drawing.Point(559, 25)
        Me.lblGrdName.Name = "lblGrdName"
        Me.lblGrdName.Size = New System.Drawing.Size(0, 18)
        Me.lblGrdName.TabIndex = 663
        Me.lblGrdName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'frmPMMIS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmPMMISAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.pnlPMMIS)
        Me.Controls.Add(Me._frmPMMISUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmPMMISUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmPMMISUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmPMMISUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsPMMIS)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmPMMIS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project Manager MIS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsPMMIS.ResumeLayout(False)
        Me.tsPMMIS.PerformLayout()
        CType(Me.ucPMMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPMMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udmPMMIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.pnlPMMIS.ResumeLayout(False)
        Me.pnlPMMIS.PerformLayout()
        Me.cmsQuickDates.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsPMMIS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvPMMIS As System.Windows.Forms.TreeView
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Private WithEvents ucPMMIS As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents grdPMMIS As System.Windows.Forms.DataGridView
    Friend WithEvents udmPMMIS As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmPMMISAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmPMMISUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPMMISUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPMMISUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPMMISUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents pnlPMMIS As System.Windows.Forms.Panel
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
    Friend WithEvents ttPMMIS As System.Windows.Forms.ToolTip
End Class
