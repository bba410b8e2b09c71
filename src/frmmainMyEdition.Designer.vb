<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmainMyEdition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmainMyEdition))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.tsmMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSubTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEmployee = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTimeSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyTimeSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyMonthview = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWwwspinsocom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWwwspinsocomTT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMaster, Me.tsmTimeSheet, Me.MnuReports, Me.tsmAdmin, Me.tsmHelp, Me.tsmExit})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1028, 24)
        Me.mnuMain.TabIndex = 2
        Me.mnuMain.Text = "MenuStrip1"
        '
        'tsmMaster
        '
        Me.tsmMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProject, Me.tsmWork, Me.tsmTask, Me.tsmSubTask, Me.tsmEmployee})
        Me.tsmMaster.Name = "tsmMaster"
        Me.tsmMaster.Size = New System.Drawing.Size(52, 20)
        Me.tsmMaster.Text = "Master"
        '
        'tsmProject
        '
        Me.tsmProject.Name = "tsmProject"
        Me.tsmProject.Size = New System.Drawing.Size(131, 22)
        Me.tsmProject.Text = "P&roject"
        Me.tsmProject.Visible = False
        '
        'tsmWork
        '
        Me.tsmWork.Name = "tsmWork"
        Me.tsmWork.Size = New System.Drawing.Size(131, 22)
        Me.tsmWork.Text = "&Work"
        Me.tsmWork.Visible = False
        '
        'tsmTask
        '
        Me.tsmTask.Name = "tsmTask"
        Me.tsmTask.Size = New System.Drawing.Size(131, 22)
        Me.tsmTask.Text = "&Task"
        '
        'tsmSubTask
        '
        Me.tsmSubTask.Name = "tsmSubTask"
        Me.tsmSubTask.Size = New System.Drawing.Size(131, 22)
        Me.tsmSubTask.Text = "&Sub Task"
        '
        'tsmEmployee
        '
        Me.tsmEmployee.Name = "tsmEmployee"
        Me.tsmEmployee.Size = New System.Drawing.Size(131, 22)
        Me.tsmEmployee.Text = "Employee"
        Me.tsmEmployee.Visible = False
        '
        'tsmTimeSheet
        '
        Me.tsmTimeSheet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyTimeSheet, Me.tsmMyMonthview})
        Me.tsmTimeSheet.Name = "tsmTimeSheet"
        Me.tsmTimeSheet.Size = New System.Drawing.Size(72, 20)
        Me.tsmTimeSheet.Text = "Time Sheet"
        '
        'tsmMyTimeSheet
        '
        Me.tsmMyTimeSheet.Name = "tsmMyTimeSheet"
        Me.tsmMyTimeSheet.Size = New System.Drawing.Size(157, 22)
        Me.tsmMyTimeSheet.Text = "My &Time Sheet"
        '
        'tsmMyMonthview
        '
        Me.tsmMyMonthview.Name = "tsmMyMonthview"
        Me.tsmMyMonthview.Size = New System.Drawing.Size(157, 22)
        Me.tsmMyMonthview.Text = "My &Monthview "
        '
        'MnuReports
        '
        Me.MnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyReports})
        Me.MnuReports.Name = "MnuReports"
        Me.MnuReports.Size = New System.Drawing.Size(57, 20)
        Me.MnuReports.Text = "Reports"
        '
        'tsmMyReports
        '
        Me.tsmMyReports.Name = "tsmMyReports"
        Me.tsmMyReports.Size = New System.Drawing.Size(140, 22)
        Me.tsmMyReports.Text = "My Reports"
        '
        'tsmAdmin
        '
        Me.tsmAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolStripMenuItem})
        Me.tsmAdmin.Name = "tsmAdmin"
        Me.tsmAdmin.Size = New System.Drawing.Size(48, 20)
        Me.tsmAdmin.Text = "Admin"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmBackup, Me.tsmRestore})
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.DataToolStripMenuItem.Text = "&Data"
        '
        'tsmBackup
        '
        Me.tsmBackup.Name = "tsmBackup"
        Me.tsmBackup.Size = New System.Drawing.Size(123, 22)
        Me.tsmBackup.Text = "Backup"
        '
        'tsmRestore
        '
        Me.tsmRestore.Name = "tsmRestore"
        Me.tsmRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmRestore.Text = "Restore"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebsiteToolStripMenuItem})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(40, 20)
        Me.tsmHelp.Text = "Help"
        '
        'WebsiteToolStripMenuItem
        '
        Me.WebsiteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmWwwspinsocom, Me.tsmWwwspinsocomTT})
        Me.WebsiteToolStripMenuItem.Name = "WebsiteToolStripMenuItem"
        Me.WebsiteToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.WebsiteToolStripMenuItem.Text = "Website"
        '
        'tsmWwwspinsocom
        '
        Me.tsmWwwspinsocom.Name = "tsmWwwspinsocom"
        Me.tsmWwwspinsocom.Size = New System.Drawing.Size(228, 22)
        Me.tsmWwwspinsocom.Text = "www.galbetia.com"
        '
        'tsmWwwspinsocomTT
        '
        Me.tsmWwwspinsocomTT.Name = "tsmWwwspinsocomTT"
        Me.tsmWwwspinsocomTT.Size = New System.Drawing.Size(228, 22)
        Me.tsmWwwspinsocomTT.Text = "www.galbetia.com/TimeTracker"
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.Size = New System.Drawing.Size(37, 20)
        Me.tsmExit.Text = "&Exit"
        '
        'frmmainMyEdition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.mnuMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmmainMyEdition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "old not used TimeTracker My Edition"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSubTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyMonthview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWwwspinsocom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWwwspinsocomTT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEmployee As System.Windows.Forms.ToolStripMenuItem

End Class
