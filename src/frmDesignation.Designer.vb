<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesignation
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.lblDesignation = New System.Windows.Forms.Label
        Me.lbldsgName = New System.Windows.Forms.Label
        Me.txtDsgName = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtdsgDescription = New System.Windows.Forms.TextBox
        Me.epDesignation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdDesignation = New System.Windows.Forms.DataGridView
        Me.grpsearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtDesiName_Search = New System.Windows.Forms.TextBox
        Me.lblTName = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.epDesignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDesignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpsearch.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator2, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TlStrip.Size = New System.Drawing.Size(1028, 36)
        Me.TlStrip.TabIndex = 14
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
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
        'lblDesignation
        '
        Me.lblDesignation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesignation.Location = New System.Drawing.Point(45, 49)
        Me.lblDesignation.Name = "lblDesignation"
        Me.lblDesignation.Size = New System.Drawing.Size(361, 19)
        Me.lblDesignation.TabIndex = 16
        Me.lblDesignation.Text = "Designation List"
        '
        'lbldsgName
        '
        Me.lbldsgName.AutoSize = True
        Me.lbldsgName.Location = New System.Drawing.Point(45, 344)
        Me.lbldsgName.Name = "lbldsgName"
        Me.lbldsgName.Size = New System.Drawing.Size(43, 13)
        Me.lbldsgName.TabIndex = 17
        Me.lbldsgName.Text = "Name *"
        '
        'txtDsgName
        '
        Me.txtDsgName.Location = New System.Drawing.Point(127, 341)
        Me.txtDsgName.MaxLength = 50
        Me.txtDsgName.Name = "txtDsgName"
        Me.txtDsgName.Size = New System.Drawing.Size(208, 21)
        Me.txtDsgName.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(45, 381)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 19
        Me.lblDescription.Text = "Description"
        '
        'txtdsgDescription
        '
        Me.txtdsgDescription.Location = New System.Drawing.Point(127, 378)
        Me.txtdsgDescription.MaxLength = 255
        Me.txtdsgDescription.Multiline = True
        Me.txtdsgDescription.Name = "txtdsgDescription"
        Me.txtdsgDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdsgDescription.Size = New System.Drawing.Size(208, 104)
        Me.txtdsgDescription.TabIndex = 2
        '
        'epDesignation
        '
        Me.epDesignation.ContainerControl = Me
        '
        'grdDesignation
        '
        Me.grdDesignation.AllowUserToAddRows = False
        Me.grdDesignation.AllowUserToDeleteRows = False
        Me.grdDesignation.AllowUserToOrderColumns = True
        Me.grdDesignation.AllowUserToResizeRows = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.grdDesignation.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdDesignation.BackgroundColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grdDesignation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDesignation.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdDesignation.Location = New System.Drawing.Point(45, 70)
        Me.grdDesignation.MultiSelect = False
        Me.grdDesignation.Name = "grdDesignation"
        Me.grdDesignation.ReadOnly = True
        Me.grdDesignation.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.grdDesignation.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdDesignation.RowTemplate.Height = 18
        Me.grdDesignation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDesignation.Size = New System.Drawing.Size(361, 250)
        Me.grdDesignation.TabIndex = 20
        Me.grdDesignation.TabStop = False
        '
        'grpsearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.grpsearch.ContentAreaAppearance = Appearance1
        Me.grpsearch.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.grpsearch.Expanded = False
        Me.grpsearch.ExpandedSize = New System.Drawing.Size(281, 116)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.grpsearch.HeaderCollapsedAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.grpsearch.HeaderExpandedAppearance = Appearance3
        Me.grpsearch.Location = New System.Drawing.Point(412, 70)
        Me.grpsearch.Name = "grpsearch"
        Me.grpsearch.Size = New System.Drawing.Size(281, 26)
        Me.grpsearch.TabIndex = 23
        Me.grpsearch.Text = "Search"
        Me.grpsearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtDesiName_Search)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblTName)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(275, 94)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(184, 55)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 5
        Me.btnShowAll.Text = "Show All "
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(74, 55)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtDesiName_Search
        '
        Me.txtDesiName_Search.Location = New System.Drawing.Point(74, 17)
        Me.txtDesiName_Search.Name = "txtDesiName_Search"
        Me.txtDesiName_Search.Size = New System.Drawing.Size(185, 21)
        Me.txtDesiName_Search.TabIndex = 2
        '
        'lblTName
        '
        Me.lblTName.AutoSize = True
        Me.lblTName.BackColor = System.Drawing.Color.Transparent
        Me.lblTName.Location = New System.Drawing.Point(15, 20)
        Me.lblTName.Name = "lblTName"
        Me.lblTName.Size = New System.Drawing.Size(34, 13)
        Me.lblTName.TabIndex = 0
        Me.lblTName.Text = "Name"
        '
        'frmDesignation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.grpsearch)
        Me.Controls.Add(Me.grdDesignation)
        Me.Controls.Add(Me.txtdsgDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDsgName)
        Me.Controls.Add(Me.lbldsgName)
        Me.Controls.Add(Me.lblDesignation)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDesignation"
        Me.Text = "Designation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.epDesignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDesignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpsearch.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDesignation As System.Windows.Forms.Label
    Friend WithEvents lbldsgName As System.Windows.Forms.Label
    Friend WithEvents txtDsgName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtdsgDescription As System.Windows.Forms.TextBox
    Friend WithEvents epDesignation As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdDesignation As System.Windows.Forms.DataGridView
    Friend WithEvents grpsearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtDesiName_Search As System.Windows.Forms.TextBox
    Friend WithEvents lblTName As System.Windows.Forms.Label
End Class
