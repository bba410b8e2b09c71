<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectTimesheet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tvwTimesheet = New System.Windows.Forms.TreeView
        Me.UDayview = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UmonthView = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.txtTotalHrs = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.grdTaskSummary = New System.Windows.Forms.DataGridView
        Me.lblTaskSummary = New System.Windows.Forms.Label
        Me.lblProjectSummary = New System.Windows.Forms.Label
        Me.grdProjectSummary = New System.Windows.Forms.DataGridView
        Me.TlStrip.SuspendLayout()
        CType(Me.UDayview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UmonthView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTaskSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProjectSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1028, 36)
        Me.TlStrip.TabIndex = 26
        Me.TlStrip.Text = "ToolStrip"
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
        'tvwTimesheet
        '
        Me.tvwTimesheet.Location = New System.Drawing.Point(2, 36)
        Me.tvwTimesheet.Name = "tvwTimesheet"
        Me.tvwTimesheet.Size = New System.Drawing.Size(195, 611)
        Me.tvwTimesheet.TabIndex = 27
        '
        'UDayview
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.Navy
        Me.UDayview.Appearance = Appearance12
        Me.UDayview.AutoAppointmentDialog = False
        Me.UDayview.CalendarInfo = Me.UltraCalendarInfo1
        Me.UDayview.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.UDayview.Location = New System.Drawing.Point(203, 36)
        Me.UDayview.Name = "UDayview"
        Appearance6.BackColor = System.Drawing.Color.Khaki
        Appearance6.BackColor2 = System.Drawing.Color.LemonChiffon
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UDayview.NonWorkingHourTimeSlotAppearance = Appearance6
        Me.UDayview.Size = New System.Drawing.Size(562, 611)
        Me.UDayview.TabIndex = 28
        Me.UDayview.Text = "UltraDayView"
        Me.UDayview.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.ThirtyMinutes
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UDayview.WorkingHourTimeSlotAppearance = Appearance13
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me
        Me.UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
        '
        'UmonthView
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.ForeColor = System.Drawing.Color.Maroon
        Me.UmonthView.Appearance = Appearance10
        Me.UmonthView.BackColor = System.Drawing.Color.White
        Me.UmonthView.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UmonthView.BorderStyleDay = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UmonthView.BorderStyleMonthHeader = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UmonthView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatButton
        Me.UmonthView.DayOfWeekCaptionStyle = Infragistics.Win.UltraWinSchedule.DayOfWeekCaptionStyle.FirstLetterOfDayName
        Me.UmonthView.Location = New System.Drawing.Point(771, 36)
        Me.UmonthView.Name = "UmonthView"
        Me.UmonthView.Size = New System.Drawing.Size(242, 157)
        Me.UmonthView.TabIndex = 29
        Me.UmonthView.TabStop = False
        Me.UmonthView.TrailingDaysVisible = False
        '
        'txtTotalHrs
        '
        Me.txtTotalHrs.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTotalHrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalHrs.Location = New System.Drawing.Point(681, 653)
        Me.txtTotalHrs.Name = "txtTotalHrs"
        Me.txtTotalHrs.ReadOnly = True
        Me.txtTotalHrs.Size = New System.Drawing.Size(66, 21)
        Me.txtTotalHrs.TabIndex = 70
        Me.txtTotalHrs.TabStop = False
        Me.txtTotalHrs.Text = "0"
        Me.txtTotalHrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(624, 656)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(56, 13)
        Me.lblTotal.TabIndex = 69
        Me.lblTotal.Text = "Total hrs :"
        '
        'grdTaskSummary
        '
        Me.grdTaskSummary.AllowUserToAddRows = False
        Me.grdTaskSummary.AllowUserToDeleteRows = False
        Me.grdTaskSummary.AllowUserToOrderColumns = True
        Me.grdTaskSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        Me.grdTaskSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdTaskSummary.BackgroundColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grdTaskSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTaskSummary.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdTaskSummary.Location = New System.Drawing.Point(771, 539)
        Me.grdTaskSummary.Name = "grdTaskSummary"
        Me.grdTaskSummary.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        Me.grdTaskSummary.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdTaskSummary.RowTemplate.Height = 18
        Me.grdTaskSummary.RowTemplate.ReadOnly = True
        Me.grdTaskSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTaskSummary.Size = New System.Drawing.Size(246, 108)
        Me.grdTaskSummary.TabIndex = 72
        '
        'lblTaskSummary
        '
        Me.lblTaskSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskSummary.Location = New System.Drawing.Point(771, 522)
        Me.lblTaskSummary.Name = "lblTaskSummary"
        Me.lblTaskSummary.Size = New System.Drawing.Size(245, 17)
        Me.lblTaskSummary.TabIndex = 74
        Me.lblTaskSummary.Text = "Task Summary"
        '
        'lblProjectSummary
        '
        Me.lblProjectSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectSummary.Location = New System.Drawing.Point(771, 391)
        Me.lblProjectSummary.Name = "lblProjectSummary"
        Me.lblProjectSummary.Size = New System.Drawing.Size(245, 17)
        Me.lblProjectSummary.TabIndex = 73
        Me.lblProjectSummary.Text = "Project Summary"
        '
        'grdProjectSummary
        '
        Me.grdProjectSummary.AllowUserToAddRows = False
        Me.grdProjectSummary.AllowUserToDeleteRows = False
        Me.grdProjectSummary.AllowUserToOrderColumns = True
        Me.grdProjectSummary.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.grdProjectSummary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProjectSummary.BackgroundColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grdProjectSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProjectSummary.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdProjectSummary.Location = New System.Drawing.Point(771, 411)
        Me.grdProjectSummary.Name = "grdProjectSummary"
        Me.grdProjectSummary.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        Me.grdProjectSummary.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdProjectSummary.RowTemplate.Height = 18
        Me.grdProjectSummary.RowTemplate.ReadOnly = True
        Me.grdProjectSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProjectSummary.Size = New System.Drawing.Size(246, 108)
        Me.grdProjectSummary.TabIndex = 71
        '
        'frmProjectTimesheet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.grdTaskSummary)
        Me.Controls.Add(Me.lblTaskSummary)
        Me.Controls.Add(Me.lblProjectSummary)
        Me.Controls.Add(Me.grdProjectSummary)
        Me.Controls.Add(Me.txtTotalHrs)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.UmonthView)
        Me.Controls.Add(Me.UDayview)
        Me.Controls.Add(Me.tvwTimesheet)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmProjectTimesheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Timesheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.UDayview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UmonthView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTaskSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProjectSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvwTimesheet As System.Windows.Forms.TreeView
    Friend WithEvents UDayview As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents UmonthView As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents txtTotalHrs As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents grdTaskSummary As System.Windows.Forms.DataGridView
    Friend WithEvents lblTaskSummary As System.Windows.Forms.Label
    Friend WithEvents lblProjectSummary As System.Windows.Forms.Label
    Friend WithEvents grdProjectSummary As System.Windows.Forms.DataGridView
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
End Class
