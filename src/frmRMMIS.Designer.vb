<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRMMIS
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
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DockableControlPane4 As Infragistics.Win.UltraWinDock.DockableControlPane
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        GradientEffect1 = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        DockAreaPane1 = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("791291f5-b29a-4cda-a139-baf1d9f62d81"))
        DockableControlPane4 = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("ea0414fc-3221-4918-899c-fa5bfb910096"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("791291f5-b29a-4cda-a139-baf1d9f62d81"), -1)
        Appearance6 = New Infragistics.Win.Appearance
        Appearance7 = New Infragistics.Win.Appearance
        Appearance8 = New Infragistics.Win.Appearance
        Appearance10 = New Infragistics.Win.Appearance
        Appearance9 = New Infragistics.Win.Appearance
        Appearance5 = New Infragistics.Win.Appearance
        Me.tvRMMIS = New System.Windows.Forms.TreeView
        Me.tsRMMIS = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.lblProject = New System.Windows.Forms.Label
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.grdRMMIS = New System.Windows.Forms.DataGridView
        Me.ucRMMIS = New Infragistics.Win.UltraWinChart.UltraChart
        Me.udmRMMIS = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmRMMISUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmRMMISUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmRMMISUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmRMMISUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmRMMISAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.pnlRMMIS = New System.Windows.Forms.Panel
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
        Me.ttRMMIS = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsRMMIS.SuspendLayout()
        CType(Me.grdRMMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucRMMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udmRMMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.pnlRMMIS.SuspendLayout()
        Me.cmsQuickDates.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvRMMIS
        '
        Me.tvRMMIS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvRMMIS.ForeColor = System.Drawing.Color.Black
        Me.tvRMMIS.HideSelection = False
        Me.tvRMMIS.Location = New System.Drawing.Point(0, 19)
        Me.tvRMMIS.Name = "tvRMMIS"
        Me.tvRMMIS.Size = New System.Drawing.Size(192, 691)
        Me.tvRMMIS.TabIndex = 18
        '
        'tsRMMIS
        '
        Me.tsRMMIS.BackColor = System.Drawing.Color.White
        Me.tsRMMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsRMMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsRMMIS.Name = "tsRMMIS"
        Me.tsRMMIS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsRMMIS.Size = New System.Drawing.Size(1022, 36)
        Me.tsRMMIS.TabIndex = 17
        Me.tsRMMIS.Text = "ToolStrip"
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
        'lblProject
        '
        Me.lblProject.AutoSize = True
        Me.lblProject.Location = New System.Drawing.Point(30, 75)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(41, 13)
        Me.lblProject.TabIndex = 27
        Me.lblProject.Text = "Project"
        '
        'cboProject
        '
        Me.cboProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProject.ForeColor = System.Drawing.Color.Black
        Me.cboProject.FormattingEnabled = True
        Me.cboProject.Items.AddRange(New Object() {"<<All>>"})
        Me.cboProject.Location = New System.Drawing.Point(107, 72)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(225, 21)
        Me.cboProject.TabIndex = 26
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(379, 124)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 32
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(30, 130)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 28
        Me.lblFromDate.Text = "From Date"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(238, 126)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpToDate.TabIndex = 31
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(213, 130)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 29
        Me.lblToDate.Text = "To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(107, 126)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpFromDate.TabIndex = 30
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(30, 102)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(53, 13)
        Me.lblEmployee.TabIndex = 36
        Me.lblEmployee.Text = "Employee"
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(107, 99)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(225, 21)
        Me.cboEmployee.TabIndex = 35
        '
        'grdRMMIS
        '
        Me.grdRMMIS.AllowUserToAddRows = False
        Me.grdRMMIS.AllowUserToDeleteRows = False
        Me.grdRMMIS.AllowUserToOrderColumns = True
        Me.grdRMMIS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRMMIS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRMMIS.BackgroundColor = System.Drawing.Color.White
        Me.grdRMMIS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRMMIS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRMMIS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRMMIS.EnableHeadersVisualStyles = False
        Me.grdRMMIS.GridColor = System.Drawing.Color.Gray
        Me.grdRMMIS.Location = New System.Drawing.Point(33, 167)
        Me.grdRMMIS.MultiSelect = False
        Me.grdRMMIS.Name = "grdRMMIS"
        Me.grdRMMIS.ReadOnly = True
        Me.grdRMMIS.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRMMIS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRMMIS.RowTemplate.Height = 18
        Me.grdRMMIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRMMIS.Size = New System.Drawing.Size(363, 425)
        Me.grdRMMIS.TabIndex = 38
        Me.grdRMMIS.TabStop = False
        '
        'ucRMMIS
        '
        Me.ucRMMIS.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucRMMIS.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucRMMIS.Axis.PE = PaintElement4
        Me.ucRMMIS.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucRMMIS.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.X.LineThickness = 1
        Me.ucRMMIS.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucRMMIS.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.X.MajorGridLines.Visible = True
        Me.ucRMMIS.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucRMMIS.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.X.MinorGridLines.Visible = False
        Me.ucRMMIS.Axis.X.TickmarkInterval = 0.5
        Me.ucRMMIS.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucRMMIS.Axis.X.Visible = True
        Me.ucRMMIS.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucRMMIS.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.X2.Labels.ItemFormatString = ""
        Me.ucRMMIS.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.X2.LineThickness = 1
        Me.ucRMMIS.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucRMMIS.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.X2.MajorGridLines.Visible = True
        Me.ucRMMIS.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucRMMIS.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.X2.MinorGridLines.Visible = False
        Me.ucRMMIS.Axis.X2.TickmarkInterval = 0.5
        Me.ucRMMIS.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucRMMIS.Axis.X2.Visible = False
        Me.ucRMMIS.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucRMMIS.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Y.LineThickness = 1
        Me.ucRMMIS.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucRMMIS.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Y.MajorGridLines.Visible = True
        Me.ucRMMIS.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucRMMIS.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Y.MinorGridLines.Visible = False
        Me.ucRMMIS.Axis.Y.TickmarkInterval = 0.5
        Me.ucRMMIS.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucRMMIS.Axis.Y.Visible = True
        Me.ucRMMIS.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucRMMIS.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucRMMIS.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Y2.LineThickness = 1
        Me.ucRMMIS.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucRMMIS.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Y2.MajorGridLines.Visible = True
        Me.ucRMMIS.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucRMMIS.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Y2.MinorGridLines.Visible = False
        Me.ucRMMIS.Axis.Y2.TickmarkInterval = 0.5
        Me.ucRMMIS.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucRMMIS.Axis.Y2.Visible = False
        Me.ucRMMIS.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucRMMIS.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Z.LineThickness = 1
        Me.ucRMMIS.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucRMMIS.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Z.MajorGridLines.Visible = True
        Me.ucRMMIS.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucRMMIS.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Z.MinorGridLines.Visible = False
        Me.ucRMMIS.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucRMMIS.Axis.Z.Visible = False
        Me.ucRMMIS.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucRMMIS.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucRMMIS.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucRMMIS.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucRMMIS.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucRMMIS.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucRMMIS.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucRMMIS.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucRMMIS.Axis.Z2.LineThickness = 1
        Me.ucRMMIS.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucRMMIS.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Z2.MajorGridLines.Visible = True
        Me.ucRMMIS.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucRMMIS.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucRMMIS.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucRMMIS.Axis.Z2.MinorGridLines.Visible = False
        Me.ucRMMIS.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucRMMIS.Axis.Z2.Visible = False
        Me.ucRMMIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucRMMIS.Border.Color = System.Drawing.Color.Transparent
        Me.ucRMMIS.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucRMMIS.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucRMMIS.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucRMMIS.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.LinearRange
        Me.ucRMMIS.Effects.Effects.Add(GradientEffect1)
        Me.ucRMMIS.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucRMMIS.Legend.BorderColor = System.Drawing.Color.White
        Me.ucRMMIS.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Right
        Me.ucRMMIS.Legend.Visible = True
        Me.ucRMMIS.Location = New System.Drawing.Point(416, 167)
        Me.ucRMMIS.Name = "ucRMMIS"
        Me.ucRMMIS.Size = New System.Drawing.Size(405, 425)
        Me.ucRMMIS.TabIndex = 39
        Me.ucRMMIS.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucRMMIS.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucRMMIS.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'udmRMMIS
        '
        Me.udmRMMIS.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007
        Me.udmRMMIS.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.VisualStudio2005
        DockableControlPane4.Control = Me.tvRMMIS
        DockableControlPane4.FlyoutSize = New System.Drawing.Size(156, -1)
        DockableControlPane4.OriginalControlBounds = New System.Drawing.Rectangle(0, 39, 222, 633)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.FontData.Name = "Verdana"
        Appearance6.FontData.SizeInPoints = 9.0!
        Appearance6.ForeColor = System.Drawing.Color.White
        DockableControlPane4.Settings.ActiveCaptionAppearance = Appearance6
        DockableControlPane4.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.FontData.Name = "Verdana"
        Appearance7.FontData.SizeInPoints = 9.0!
        Appearance7.ForeColor = System.Drawing.Color.White
        DockableControlPane4.Settings.Appearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.ForeColor = System.Drawing.Color.White
        DockableControlPane4.Settings.CaptionAppearance = Appearance8
        DockableControlPane4.Size = New System.Drawing.Size(100, 100)
        DockableControlPane4.Text = "Reporting Manager MIS"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane4})
        DockAreaPane1.Size = New System.Drawing.Size(192, 710)
        Me.udmRMMIS.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.udmRMMIS.HostControl = Me
        Me.udmRMMIS.ShowCloseButton = False
        Me.udmRMMIS.ShowDisabledButtons = False
        Me.udmRMMIS.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmRMMIS.ShowPinButton = False
        Me.udmRMMIS.SplitterBarWidth = 1
        Appearance10.BackColor = System.Drawing.Color.Silver
        Me.udmRMMIS.UnpinnedTabAreaAppearance = Appearance10
        '
        '_frmRMMISUnpinnedTabAreaLeft
        '
        Me._frmRMMISUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmRMMISUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMMISUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmRMMISUnpinnedTabAreaLeft.Name = "_frmRMMISUnpinnedTabAreaLeft"
        Me._frmRMMISUnpinnedTabAreaLeft.Owner = Me.udmRMMIS
        Me._frmRMMISUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmRMMISUnpinnedTabAreaLeft.TabIndex = 51
        '
        '_frmRMMISUnpinnedTabAreaRight
        '
        Me._frmRMMISUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmRMMISUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMMISUnpinnedTabAreaRight.Location = New System.Drawing.Point(1022, 36)
        Me._frmRMMISUnpinnedTabAreaRight.Name = "_frmRMMISUnpinnedTabAreaRight"
        Me._frmRMMISUnpinnedTabAreaRight.Owner = Me.udmRMMIS
        Me._frmRMMISUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmRMMISUnpinnedTabAreaRight.TabIndex = 52
        '
        '_frmRMMISUnpinnedTabAreaTop
        '
        Me._frmRMMISUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmRMMISUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMMISUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmRMMISUnpinnedTabAreaTop.Name = "_frmRMMISUnpinnedTabAreaTop"
        Me._frmRMMISUnpinnedTabAreaTop.Owner = Me.udmRMMIS
        Me._frmRMMISUnpinnedTabAreaTop.Size = New System.Drawing.Size(1022, 0)
        Me._frmRMMISUnpinnedTabAreaTop.TabIndex = 53
        '
        '_frmRMMISUnpinnedTabAreaBottom
        '
        Me._frmRMMISUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmRMMISUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMMISUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmRMMISUnpinnedTabAreaBottom.Name = "_frmRMMISUnpinnedTabAreaBottom"
        Me._frmRMMISUnpinnedTabAreaBottom.Owner = Me.udmRMMIS
        Me._frmRMMISUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1022, 0)
        Me._frmRMMISUnpinnedTabAreaBottom.TabIndex = 54
        '
        '_frmRMMISAutoHideControl
        '
        Me._frmRMMISAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmRMMISAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmRMMISAutoHideControl.Name = "_frmRMMISAutoHideControl"
        Me._frmRMMISAutoHideControl.Owner = Me.udmRMMIS
        Me._frmRMMISAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmRMMISAutoHideControl.TabIndex = 55
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmRMMIS
        Me.WindowDockingArea1.Size = New System.Drawing.Size(193, 710)
        Me.WindowDockingArea1.TabIndex = 56
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvRMMIS)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmRMMIS
        Me.DockableWindow1.Size = New System.Drawing.Size(192, 710)
        Me.DockableWindow1.TabIndex = 669
        '
        'pnlRMMIS
        '
        Me.pnlRMMIS.Controls.Add(Me.btnDates)
        Me.pnlRMMIS.Controls.Add(Me.btnEnlarge)
        Me.pnlRMMIS.Controls.Add(Me.PictureBox1)
        Me.pnlRMMIS.Controls.Add(Me.btnView)
        Me.pnlRMMIS.Controls.Add(Me.lblProject)
        Me.pnlRMMIS.Controls.Add(Me.dtpFromDate)
        Me.pnlRMMIS.Controls.Add(Me.ucRMMIS)
        Me.pnlRMMIS.Controls.Add(Me.lblToDate)
        Me.pnlRMMIS.Controls.Add(Me.grdRMMIS)
        Me.pnlRMMIS.Controls.Add(Me.dtpToDate)
        Me.pnlRMMIS.Controls.Add(Me.lblFromDate)
        Me.pnlRMMIS.Controls.Add(Me.lblEmployee)
        Me.pnlRMMIS.Controls.Add(Me.btnShow)
        Me.pnlRMMIS.Controls.Add(Me.cboEmployee)
        Me.pnlRMMIS.Controls.Add(Me.cboProject)
        Me.pnlRMMIS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRMMIS.Location = New System.Drawing.Point(193, 36)
        Me.pnlRMMIS.Name = "pnlRMMIS"
        Me.pnlRMMIS.Size = New System.Drawing.Size(829, 710)
        Me.pnlRMMIS.TabIndex = 57
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.cmsQuickDates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(341, 125)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 672
        Me.btnDates.Text = "Q"
        Me.ttRMMIS.SetToolTip(Me.btnDates, "Quick Link")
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
        Me.btnEnlarge.TabIndex = 671
        Me.btnEnlarge.Text = "      Zoom"
        Me.btnEnlarge.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(425, 167)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(396, 3)
        Me.PictureBox1.TabIndex = 670
        Me.PictureBox1.TabStop = False
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Location = New System.Drawing.Point(341, 70)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 52
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        Me.btnView.Visible = False
        '
        'ugbDetails
        '
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance9
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Etched
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lblGrdName)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblName)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance5
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopCenter
        Me.ugbDetails.Location = New System.Drawing.Point(193, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(829, 58)
        Me.ugbDetails.TabIndex = 668
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(87, 11)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(81, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "(RM)"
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
        'frmRMMIS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me._frmRMMISAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.pnlRMMIS)
        Me.Controls.Add(Me._frmRMMISUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmRMMISUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmRMMISUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmRMMISUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsRMMIS)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRMMIS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporting Manager MIS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsRMMIS.ResumeLayout(False)
        Me.tsRMMIS.PerformLayout()
        CType(Me.grdRMMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucRMMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udmRMMIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.pnlRMMIS.ResumeLayout(False)
        Me.pnlRMMIS.PerformLayout()
        Me.cmsQuickDates.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsRMMIS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvRMMIS As System.Windows.Forms.TreeView
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents grdRMMIS As System.Windows.Forms.DataGridView
    Private WithEvents ucRMMIS As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents udmRMMIS As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmRMMISAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents _frmRMMISUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmRMMISUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmRMMISUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmRMMISUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents pnlRMMIS As System.Windows.Forms.Panel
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
    Friend WithEvents ttRMMIS As System.Windows.Forms.ToolTip
End Class
