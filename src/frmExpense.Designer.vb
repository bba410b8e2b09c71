Partial Class frmExpense
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utpcExpenseDetails = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnEditExpense = New System.Windows.Forms.Button
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.btnDeleteExpense = New System.Windows.Forms.Button
        Me.lblExpDetails = New System.Windows.Forms.Label
        Me.btnAddExpense = New System.Windows.Forms.Button
        Me.grdExpDetails = New System.Windows.Forms.DataGridView
        Me.utpcLink = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteLink = New System.Windows.Forms.Button
        Me.btnViewLink = New System.Windows.Forms.Button
        Me.btnAddLink = New System.Windows.Forms.Button
        Me.lblLink = New System.Windows.Forms.Label
        Me.grdExpLink = New System.Windows.Forms.DataGridView
        Me.utpcAttachment = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteAtt = New System.Windows.Forms.Button
        Me.lblExpAttchment = New System.Windows.Forms.Label
        Me.btnViewAtt = New System.Windows.Forms.Button
        Me.btnAddAtt = New System.Windows.Forms.Button
        Me.grdExpAttchment = New System.Windows.Forms.DataGridView
        Me.utpcFTP = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteFTP = New System.Windows.Forms.Button
        Me.lblFTP = New System.Windows.Forms.Label
        Me.btnVieFTP = New System.Windows.Forms.Button
        Me.btnAddFTP = New System.Windows.Forms.Button
        Me.grdFTP = New System.Windows.Forms.DataGridView
        Me.tsExpense = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdExpense = New System.Windows.Forms.DataGridView
        Me.dtpExpDate = New System.Windows.Forms.DateTimePicker
        Me.lblExpenseDate = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.btnRefProject = New System.Windows.Forms.Button
        Me.btnAddProject = New System.Windows.Forms.Button
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.lblProject = New System.Windows.Forms.Label
        Me.btnRefWork = New System.Windows.Forms.Button
        Me.btnAddWork = New System.Windows.Forms.Button
        Me.cboWork = New System.Windows.Forms.ComboBox
        Me.lblWork = New System.Windows.Forms.Label
        Me.ttExpense = New System.Windows.Forms.ToolTip(Me.components)
        Me.epExpense = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.utcExpense = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.cboTask = New System.Windows.Forms.ComboBox
        Me.cboSubtask = New System.Windows.Forms.ComboBox
        Me.lblTask = New System.Windows.Forms.Label
        Me.lblSubtask = New System.Windows.Forms.Label
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.grpsearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpSubmitTimesheet = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.dtpSToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblSEmployee = New System.Windows.Forms.Label
        Me.cboSEmployee = New System.Windows.Forms.ComboBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dtpSExpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblSFromDate = New System.Windows.Forms.Label
        Me.txtEmpName = New System.Windows.Forms.TextBox
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblExpDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.lblExse = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblExp = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.utpcExpenseDetails.SuspendLayout()
        CType(Me.grdExpDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcLink.SuspendLayout()
        CType(Me.grdExpLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcAttachment.SuspendLayout()
        CType(Me.grdExpAttchment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcFTP.SuspendLayout()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsExpense.SuspendLayout()
        CType(Me.grdExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcExpense.SuspendLayout()
        CType(Me.grpsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpsearch.SuspendLayout()
        Me.uegbpSubmitTimesheet.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcExpenseDetails
        '
        Me.utpcExpenseDetails.Controls.Add(Me.btnEditExpense)
        Me.utpcExpenseDetails.Controls.Add(Me.lblTotalAmount)
        Me.utpcExpenseDetails.Controls.Add(Me.btnDeleteExpense)
        Me.utpcExpenseDetails.Controls.Add(Me.lblExpDetails)
        Me.utpcExpenseDetails.Controls.Add(Me.btnAddExpense)
        Me.utpcExpenseDetails.Controls.Add(Me.grdExpDetails)
        Me.utpcExpenseDetails.Location = New System.Drawing.Point(1, 22)
        Me.utpcExpenseDetails.Name = "utpcExpenseDetails"
        Me.utpcExpenseDetails.Size = New System.Drawing.Size(499, 184)
        '
        'btnEditExpense
        '
        Me.btnEditExpense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEditExpense.FlatAppearance.BorderSize = 0
        Me.btnEditExpense.Location = New System.Drawing.Point(426, 60)
        Me.btnEditExpense.Name = "btnEditExpense"
        Me.btnEditExpense.Size = New System.Drawing.Size(63, 23)
        Me.btnEditExpense.TabIndex = 629
        Me.btnEditExpense.Text = "Edit"
        Me.ttExpense.SetToolTip(Me.btnEditExpense, "Edit")
        Me.btnEditExpense.UseVisualStyleBackColor = True
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Location = New System.Drawing.Point(311, 164)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(78, 13)
        Me.lblTotalAmount.TabIndex = 35
        Me.lblTotalAmount.Text = "Total Amount :"
        '
        'btnDeleteExpense
        '
        Me.btnDeleteExpense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteExpense.FlatAppearance.BorderSize = 0
        Me.btnDeleteExpense.Location = New System.Drawing.Point(426, 89)
        Me.btnDeleteExpense.Name = "btnDeleteExpense"
        Me.btnDeleteExpense.Size = New System.Drawing.Size(63, 23)
        Me.btnDeleteExpense.TabIndex = 628
        Me.btnDeleteExpense.Text = "Delete"
        Me.ttExpense.SetToolTip(Me.btnDeleteExpense, "Delete")
        Me.btnDeleteExpense.UseVisualStyleBackColor = True
        '
        'lblExpDetails
        '
        Me.lblExpDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDetails.Location = New System.Drawing.Point(8, 9)
        Me.lblExpDetails.Name = "lblExpDetails"
        Me.lblExpDetails.Size = New System.Drawing.Size(400, 19)
        Me.lblExpDetails.TabIndex = 45
        Me.lblExpDetails.Text = "Expense Details *"
        '
        'btnAddExpense
        '
        Me.btnAddExpense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddExpense.FlatAppearance.BorderSize = 0
        Me.btnAddExpense.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddExpense.Location = New System.Drawing.Point(426, 31)
        Me.btnAddExpense.Name = "btnAddExpense"
        Me.btnAddExpense.Size = New System.Drawing.Size(63, 23)
        Me.btnAddExpense.TabIndex = 627
        Me.btnAddExpense.Text = "Add"
        Me.ttExpense.SetToolTip(Me.btnAddExpense, "Add")
        Me.btnAddExpense.UseVisualStyleBackColor = True
        '
        'grdExpDetails
        '
        Me.grdExpDetails.AllowUserToAddRows = False
        Me.grdExpDetails.AllowUserToDeleteRows = False
        Me.grdExpDetails.AllowUserToOrderColumns = True
        Me.grdExpDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdExpDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdExpDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExpDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdExpDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExpDetails.EnableHeadersVisualStyles = False
        Me.grdExpDetails.GridColor = System.Drawing.Color.Gray
        Me.grdExpDetails.Location = New System.Drawing.Point(11, 31)
        Me.grdExpDetails.MultiSelect = False
        Me.grdExpDetails.Name = "grdExpDetails"
        Me.grdExpDetails.ReadOnly = True
        Me.grdExpDetails.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpDetails.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdExpDetails.RowTemplate.Height = 18
        Me.grdExpDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExpDetails.Size = New System.Drawing.Size(400, 130)
        Me.grdExpDetails.TabIndex = 44
        Me.grdExpDetails.TabStop = False
        '
        'utpcLink
        '
        Me.utpcLink.Controls.Add(Me.btnDeleteLink)
        Me.utpcLink.Controls.Add(Me.btnViewLink)
        Me.utpcLink.Controls.Add(Me.btnAddLink)
        Me.utpcLink.Controls.Add(Me.lblLink)
        Me.utpcLink.Controls.Add(Me.grdExpLink)
        Me.utpcLink.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcLink.Name = "utpcLink"
        Me.utpcLink.Size = New System.Drawing.Size(499, 184)
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteLink.FlatAppearance.BorderSize = 0
        Me.btnDeleteLink.Location = New System.Drawing.Point(426, 89)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(63, 23)
        Me.btnDeleteLink.TabIndex = 630
        Me.btnDeleteLink.Text = "Delete"
        Me.ttExpense.SetToolTip(Me.btnDeleteLink, "Delete Link")
        Me.btnDeleteLink.UseVisualStyleBackColor = True
        '
        'btnViewLink
        '
        Me.btnViewLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewLink.FlatAppearance.BorderSize = 0
        Me.btnViewLink.Location = New System.Drawing.Point(426, 31)
        Me.btnViewLink.Name = "btnViewLink"
        Me.btnViewLink.Size = New System.Drawing.Size(63, 23)
        Me.btnViewLink.TabIndex = 624
        Me.btnViewLink.Text = "View"
        Me.ttExpense.SetToolTip(Me.btnViewLink, "View Link")
        Me.btnViewLink.UseVisualStyleBackColor = True
        '
        'btnAddLink
        '
        Me.btnAddLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddLink.FlatAppearance.BorderSize = 0
        Me.btnAddLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLink.Location = New System.Drawing.Point(426, 60)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(63, 23)
        Me.btnAddLink.TabIndex = 629
        Me.btnAddLink.Text = "Add"
        Me.ttExpense.SetToolTip(Me.btnAddLink, "Add Link")
        Me.btnAddLink.UseVisualStyleBackColor = True
        '
        'lblLink
        '
        Me.lblLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink.Location = New System.Drawing.Point(11, 9)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(397, 19)
        Me.lblLink.TabIndex = 47
        Me.lblLink.Text = "Link"
        '
        'grdExpLink
        '
        Me.grdExpLink.AllowUserToAddRows = False
        Me.grdExpLink.AllowUserToDeleteRows = False
        Me.grdExpLink.AllowUserToOrderColumns = True
        Me.grdExpLink.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdExpLink.BackgroundColor = System.Drawing.Color.White
        Me.grdExpLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExpLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdExpLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExpLink.EnableHeadersVisualStyles = False
        Me.grdExpLink.GridColor = System.Drawing.Color.Gray
        Me.grdExpLink.Location = New System.Drawing.Point(11, 31)
        Me.grdExpLink.MultiSelect = False
        Me.grdExpLink.Name = "grdExpLink"
        Me.grdExpLink.ReadOnly = True
        Me.grdExpLink.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpLink.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdExpLink.RowTemplate.Height = 18
        Me.grdExpLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExpLink.Size = New System.Drawing.Size(400, 130)
        Me.grdExpLink.TabIndex = 46
        Me.grdExpLink.TabStop = False
        '
        'utpcAttachment
        '
        Me.utpcAttachment.Controls.Add(Me.btnDeleteAtt)
        Me.utpcAttachment.Controls.Add(Me.lblExpAttchment)
        Me.utpcAttachment.Controls.Add(Me.btnViewAtt)
        Me.utpcAttachment.Controls.Add(Me.btnAddAtt)
        Me.utpcAttachment.Controls.Add(Me.grdExpAttchment)
        Me.utpcAttachment.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcAttachment.Name = "utpcAttachment"
        Me.utpcAttachment.Size = New System.Drawing.Size(499, 184)
        '
        'btnDeleteAtt
        '
        Me.btnDeleteAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteAtt.FlatAppearance.BorderSize = 0
        Me.btnDeleteAtt.Location = New System.Drawing.Point(426, 89)
        Me.btnDeleteAtt.Name = "btnDeleteAtt"
        Me.btnDeleteAtt.Size = New System.Drawing.Size(63, 23)
        Me.btnDeleteAtt.TabIndex = 633
        Me.btnDeleteAtt.Text = "Delete"
        Me.ttExpense.SetToolTip(Me.btnDeleteAtt, "Delete Attachment")
        Me.btnDeleteAtt.UseVisualStyleBackColor = True
        '
        'lblExpAttchment
        '
        Me.lblExpAttchment.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpAttchment.Location = New System.Drawing.Point(11, 9)
        Me.lblExpAttchment.Name = "lblExpAttchment"
        Me.lblExpAttchment.Size = New System.Drawing.Size(397, 19)
        Me.lblExpAttchment.TabIndex = 53
        Me.lblExpAttchment.Text = "Attachment"
        '
        'btnViewAtt
        '
        Me.btnViewAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewAtt.FlatAppearance.BorderSize = 0
        Me.btnViewAtt.Location = New System.Drawing.Point(426, 31)
        Me.btnViewAtt.Name = "btnViewAtt"
        Me.btnViewAtt.Size = New System.Drawing.Size(63, 23)
        Me.btnViewAtt.TabIndex = 631
        Me.btnViewAtt.Text = "View"
        Me.ttExpense.SetToolTip(Me.btnViewAtt, "View Attachment")
        Me.btnViewAtt.UseVisualStyleBackColor = True
        '
        'btnAddAtt
        '
        Me.btnAddAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddAtt.FlatAppearance.BorderSize = 0
        Me.btnAddAtt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAtt.Location = New System.Drawing.Point(426, 60)
        Me.btnAddAtt.Name = "btnAddAtt"
        Me.btnAddAtt.Size = New System.Drawing.Size(63, 23)
        Me.btnAddAtt.TabIndex = 632
        Me.btnAddAtt.Text = "Add"
        Me.ttExpense.SetToolTip(Me.btnAddAtt, "Add Attachment")
        Me.btnAddAtt.UseVisualStyleBackColor = True
        '
        'grdExpAttchment
        '
        Me.grdExpAttchment.AllowUserToAddRows = False
        Me.grdExpAttchment.AllowUserToDeleteRows = False
        Me.grdExpAttchment.AllowUserToOrderColumns = True
        Me.grdExpAttchment.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpAttchment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdExpAttchment.BackgroundColor = System.Drawing.Color.White
        Me.grdExpAttchment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExpAttchment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdExpAttchment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExpAttchment.EnableHeadersVisualStyles = False
        Me.grdExpAttchment.GridColor = System.Drawing.Color.Gray
        Me.grdExpAttchment.Location = New System.Drawing.Point(11, 31)
        Me.grdExpAttchment.MultiSelect = False
        Me.grdExpAttchment.Name = "grdExpAttchment"
        Me.grdExpAttchment.ReadOnly = True
        Me.grdExpAttchment.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpAttchment.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdExpAttchment.RowTemplate.Height = 18
        Me.grdExpAttchment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExpAttchment.Size = New System.Drawing.Size(400, 130)
        Me.grdExpAttchment.TabIndex = 52
        Me.grdExpAttchment.TabStop = False
        '
        'utpcFTP
        '
        Me.utpcFTP.Controls.Add(Me.btnDeleteFTP)
        Me.utpcFTP.Controls.Add(Me.lblFTP)
        Me.utpcFTP.Controls.Add(Me.btnVieFTP)
        Me.utpcFTP.Controls.Add(Me.btnAddFTP)
        Me.utpcFTP.Controls.Add(Me.grdFTP)
        Me.utpcFTP.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcFTP.Name = "utpcFTP"
        Me.utpcFTP.Size = New System.Drawing.Size(499, 184)
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteFTP.FlatAppearance.BorderSize = 0
        Me.btnDeleteFTP.Location = New System.Drawing.Point(426, 89)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(63, 23)
        Me.btnDeleteFTP.TabIndex = 638
        Me.btnDeleteFTP.Text = "Delete"
        Me.ttExpense.SetToolTip(Me.btnDeleteFTP, "Delete Attachment (S)")
        Me.btnDeleteFTP.UseVisualStyleBackColor = True
        '
        'lblFTP
        '
        Me.lblFTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTP.Location = New System.Drawing.Point(11, 9)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.Size = New System.Drawing.Size(397, 19)
        Me.lblFTP.TabIndex = 635
        Me.lblFTP.Text = "Attachment (S)"
        '
        'btnVieFTP
        '
        Me.btnVieFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVieFTP.FlatAppearance.BorderSize = 0
        Me.btnVieFTP.Location = New System.Drawing.Point(426, 31)
        Me.btnVieFTP.Name = "btnVieFTP"
        Me.btnVieFTP.Size = New System.Drawing.Size(63, 23)
        Me.btnVieFTP.TabIndex = 636
        Me.btnVieFTP.Text = "View"
        Me.ttExpense.SetToolTip(Me.btnVieFTP, "View Attachment (S)")
        Me.btnVieFTP.UseVisualStyleBackColor = True
        '
        'btnAddFTP
        '
        Me.btnAddFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddFTP.FlatAppearance.BorderSize = 0
        Me.btnAddFTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddFTP.Location = New System.Drawing.Point(426, 60)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(63, 23)
        Me.btnAddFTP.TabIndex = 637
        Me.btnAddFTP.Text = "Add"
        Me.ttExpense.SetToolTip(Me.btnAddFTP, "Add Attachment (S)")
        Me.btnAddFTP.UseVisualStyleBackColor = True
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToOrderColumns = True
        Me.grdFTP.AllowUserToResizeRows = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(11, 31)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdFTP.RowTemplate.Height = 18
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(400, 130)
        Me.grdFTP.TabIndex = 634
        Me.grdFTP.TabStop = False
        '
        'tsExpense
        '
        Me.tsExpense.BackColor = System.Drawing.Color.White
        Me.tsExpense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnDelete, Me.tssDelete, Me.btnClose})
        Me.tsExpense.Location = New System.Drawing.Point(0, 0)
        Me.tsExpense.Name = "tsExpense"
        Me.tsExpense.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsExpense.Size = New System.Drawing.Size(1022, 36)
        Me.tsExpense.TabIndex = 14
        Me.tsExpense.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.add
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
        Me.btnSave.Image = My.Resources.Resources.Save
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
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.trash_bin
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdExpense
        '
        Me.grdExpense.AllowUserToAddRows = False
        Me.grdExpense.AllowUserToDeleteRows = False
        Me.grdExpense.AllowUserToOrderColumns = True
        Me.grdExpense.AllowUserToResizeRows = False
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpense.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdExpense.BackgroundColor = System.Drawing.Color.White
        Me.grdExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExpense.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdExpense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExpense.EnableHeadersVisualStyles = False
        Me.grdExpense.GridColor = System.Drawing.Color.Gray
        Me.grdExpense.Location = New System.Drawing.Point(45, 111)
        Me.grdExpense.MultiSelect = False
        Me.grdExpense.Name = "grdExpense"
        Me.grdExpense.ReadOnly = True
        Me.grdExpense.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdExpense.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdExpense.RowTemplate.Height = 18
        Me.grdExpense.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExpense.Size = New System.Drawing.Size(497, 128)
        Me.grdExpense.TabIndex = 16
        Me.grdExpense.TabStop = False
        '
        'dtpExpDate
        '
        Me.dtpExpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpDate.Location = New System.Drawing.Point(111, 246)
        Me.dtpExpDate.Name = "dtpExpDate"
        Me.dtpExpDate.Size = New System.Drawing.Size(87, 21)
        Me.dtpExpDate.TabIndex = 1
        '
        'lblExpenseDate
        '
        Me.lblExpenseDate.AutoSize = True
        Me.lblExpenseDate.Location = New System.Drawing.Point(42, 250)
        Me.lblExpenseDate.Name = "lblExpenseDate"
        Me.lblExpenseDate.Size = New System.Drawing.Size(30, 13)
        Me.lblExpenseDate.TabIndex = 19
        Me.lblExpenseDate.Text = "Date"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(111, 408)
        Me.txtNote.MaxLength = 255
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(200, 61)
        Me.txtNote.TabIndex = 4
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(42, 411)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(35, 13)
        Me.lblNote.TabIndex = 21
        Me.lblNote.Text = "Notes"
        '
        'btnRefProject
        '
        Me.btnRefProject.BackColor = System.Drawing.Color.Transparent
        Me.btnRefProject.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefProject.Location = New System.Drawing.Point(355, 299)
        Me.btnRefProject.Name = "btnRefProject"
        Me.btnRefProject.Size = New System.Drawing.Size(22, 22)
        Me.btnRefProject.TabIndex = 39
        Me.btnRefProject.TabStop = False
        Me.btnRefProject.Text = "R"
        Me.ttExpense.SetToolTip(Me.btnRefProject, "Refresh Project List")
        Me.btnRefProject.UseVisualStyleBackColor = False
        Me.btnRefProject.Visible = False
        '
        'btnAddProject
        '
        Me.btnAddProject.BackColor = System.Drawing.Color.Transparent
        Me.btnAddProject.Location = New System.Drawing.Point(327, 299)
        Me.btnAddProject.Name = "btnAddProject"
        Me.btnAddProject.Size = New System.Drawing.Size(22, 22)
        Me.btnAddProject.TabIndex = 38
        Me.btnAddProject.TabStop = False
        Me.btnAddProject.Text = "+"
        Me.ttExpense.SetToolTip(Me.btnAddProject, "Go to Project Master")
        Me.btnAddProject.UseVisualStyleBackColor = False
        Me.btnAddProject.Visible = False
        '
        'cboProject
        '
        Me.cboProject.FormattingEnabled = True
        Me.cboProject.Location = New System.Drawing.Point(111, 300)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(200, 21)
        Me.cboProject.TabIndex = 2
        '
        'lblProject
        '
        Me.lblProject.AutoSize = True
        Me.lblProject.Location = New System.Drawing.Point(42, 303)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(41, 13)
        Me.lblProject.TabIndex = 37
        Me.lblProject.Text = "Project"
        '
        'btnRefWork
        '
        Me.btnRefWork.BackColor = System.Drawing.Color.Transparent
        Me.btnRefWork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefWork.Location = New System.Drawing.Point(355, 326)
        Me.btnRefWork.Name = "btnRefWork"
        Me.btnRefWork.Size = New System.Drawing.Size(22, 22)
        Me.btnRefWork.TabIndex = 43
        Me.btnRefWork.TabStop = False
        Me.btnRefWork.Text = "R"
        Me.ttExpense.SetToolTip(Me.btnRefWork, "Refresh Work List")
        Me.btnRefWork.UseVisualStyleBackColor = False
        Me.btnRefWork.Visible = False
        '
        'btnAddWork
        '
        Me.btnAddWork.BackColor = System.Drawing.Color.Transparent
        Me.btnAddWork.Location = New System.Drawing.Point(327, 326)
        Me.btnAddWork.Name = "btnAddWork"
        Me.btnAddWork.Size = New System.Drawing.Size(22, 22)
        Me.btnAddWork.TabIndex = 42
        Me.btnAddWork.TabStop = False
        Me.btnAddWork.Text = "+"
        Me.ttExpense.SetToolTip(Me.btnAddWork, "Go to Work Master")
        Me.btnAddWork.UseVisualStyleBackColor = False
        Me.btnAddWork.Visible = False
        '
        'cboWork
        '
        Me.cboWork.FormattingEnabled = True
        Me.cboWork.Location = New System.Drawing.Point(111, 327)
        Me.cboWork.Name = "cboWork"
        Me.cboWork.Size = New System.Drawing.Size(200, 21)
        Me.cboWork.TabIndex = 3
        '
        'lblWork
        '
        Me.lblWork.AutoSize = True
        Me.lblWork.Location = New System.Drawing.Point(42, 330)
        Me.lblWork.Name = "lblWork"
        Me.lblWork.Size = New System.Drawing.Size(32, 13)
        Me.lblWork.TabIndex = 41
        Me.lblWork.Text = "Work"
        '
        'epExpense
        '
        Me.epExpense.ContainerControl = Me
        '
        'utcExpense
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.SizeInPoints = 8.0!
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.utcExpense.ActiveTabAppearance = Appearance3
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.SizeInPoints = 8.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utcExpense.Appearance = Appearance2
        Appearance4.BackColor = System.Drawing.Color.White
        Me.utcExpense.ClientAreaAppearance = Appearance4
        Me.utcExpense.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcExpense.Controls.Add(Me.utpcExpenseDetails)
        Me.utcExpense.Controls.Add(Me.utpcLink)
        Me.utcExpense.Controls.Add(Me.utpcAttachment)
        Me.utcExpense.Controls.Add(Me.utpcFTP)
        Appearance1.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcExpense.HotTrackAppearance = Appearance1
        Me.utcExpense.Location = New System.Drawing.Point(48, 477)
        Me.utcExpense.Name = "utcExpense"
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.utcExpense.SelectedTabAppearance = Appearance7
        Me.utcExpense.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcExpense.Size = New System.Drawing.Size(501, 207)
        Me.utcExpense.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance6.BackColor = System.Drawing.Color.White
        Me.utcExpense.TabHeaderAreaAppearance = Appearance6
        Me.utcExpense.TabIndex = 50
        Me.utcExpense.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.Key = "Expense"
        UltraTab1.TabPage = Me.utpcExpenseDetails
        UltraTab1.Text = "Expense Details"
        UltraTab3.Key = "Link"
        UltraTab3.TabPage = Me.utpcLink
        UltraTab3.Text = "Link"
        UltraTab4.Key = "Attachment"
        UltraTab4.TabPage = Me.utpcAttachment
        UltraTab4.Text = "Attachment"
        UltraTab5.Key = "FTP"
        UltraTab5.TabPage = Me.utpcFTP
        UltraTab5.Text = "Attachment (S)"
        Me.utcExpense.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3, UltraTab4, UltraTab5})
        Me.utcExpense.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.utcExpense.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.utcExpense.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.utcExpense.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(499, 184)
        '
        'cboTask
        '
        Me.cboTask.FormattingEnabled = True
        Me.cboTask.Location = New System.Drawing.Point(111, 354)
        Me.cboTask.Name = "cboTask"
        Me.cboTask.Size = New System.Drawing.Size(200, 21)
        Me.cboTask.TabIndex = 51
        '
        'cboSubtask
        '
        Me.cboSubtask.FormattingEnabled = True
        Me.cboSubtask.Location = New System.Drawing.Point(111, 381)
        Me.cboSubtask.Name = "cboSubtask"
        Me.cboSubtask.Size = New System.Drawing.Size(200, 21)
        Me.cboSubtask.TabIndex = 52
        '
        'lblTask
        '
        Me.lblTask.AutoSize = True
        Me.lblTask.Location = New System.Drawing.Point(42, 357)
        Me.lblTask.Name = "lblTask"
        Me.lblTask.Size = New System.Drawing.Size(29, 13)
        Me.lblTask.TabIndex = 53
        Me.lblTask.Text = "Task"
        '
        'lblSubtask
        '
        Me.lblSubtask.AutoSize = True
        Me.lblSubtask.Location = New System.Drawing.Point(42, 384)
        Me.lblSubtask.Name = "lblSubtask"
        Me.lblSubtask.Size = New System.Drawing.Size(45, 13)
        Me.lblSubtask.TabIndex = 54
        Me.lblSubtask.Text = "Subtask"
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(43, 276)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(53, 13)
        Me.lblEmployee.TabIndex = 56
        Me.lblEmployee.Text = "Employee"
        Me.lblEmployee.Visible = False
        '
        'grpsearch
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.grpsearch.Appearance = Appearance5
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.grpsearch.ContentAreaAppearance = Appearance8
        Me.grpsearch.Controls.Add(Me.uegbpSubmitTimesheet)
        Me.grpsearch.Expanded = False
        Me.grpsearch.ExpandedSize = New System.Drawing.Size(298, 156)
        Me.grpsearch.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.grpsearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.grpsearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance9.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance9.BorderColor = System.Drawing.Color.DarkGray
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.grpsearch.HeaderAppearance = Appearance9
        Me.grpsearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.grpsearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance10.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance10.BorderColor = System.Drawing.Color.DarkGray
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.grpsearch.HeaderCollapsedAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance11.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance11.BorderColor = System.Drawing.Color.DarkGray
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.grpsearch.HeaderExpandedAppearance = Appearance11
        Appearance12.ForeColor = System.Drawing.Color.Gainsboro
        Me.grpsearch.HeaderHotTrackingAppearance = Appearance12
        Me.grpsearch.Location = New System.Drawing.Point(552, 111)
        Me.grpsearch.Name = "grpsearch"
        Me.grpsearch.Size = New System.Drawing.Size(298, 28)
        Me.grpsearch.TabIndex = 57
        Me.grpsearch.Text = "Search"
        Me.grpsearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpSubmitTimesheet
        '
        Me.uegbpSubmitTimesheet.Controls.Add(Me.dtpSToDate)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.lblToDate)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.lblStatus)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.cboStatus)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.lblSEmployee)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.cboSEmployee)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.btnShowAll)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.btnSearch)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.dtpSExpFromDate)
        Me.uegbpSubmitTimesheet.Controls.Add(Me.lblSFromDate)
        Me.uegbpSubmitTimesheet.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpSubmitTimesheet.Name = "uegbpSubmitTimesheet"
        Me.uegbpSubmitTimesheet.Size = New System.Drawing.Size(268, 112)
        Me.uegbpSubmitTimesheet.TabIndex = 0
        Me.uegbpSubmitTimesheet.Visible = False
        '
        'dtpSToDate
        '
        Me.dtpSToDate.Checked = False
        Me.dtpSToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSToDate.Location = New System.Drawing.Point(188, 10)
        Me.dtpSToDate.Name = "dtpSToDate"
        Me.dtpSToDate.ShowCheckBox = True
        Me.dtpSToDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpSToDate.TabIndex = 62
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(167, 14)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 63
        Me.lblToDate.Text = "To"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 43)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 61
        Me.lblStatus.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(70, 40)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(212, 21)
        Me.cboStatus.TabIndex = 60
        '
        'lblSEmployee
        '
        Me.lblSEmployee.AutoSize = True
        Me.lblSEmployee.Location = New System.Drawing.Point(12, 73)
        Me.lblSEmployee.Name = "lblSEmployee"
        Me.lblSEmployee.Size = New System.Drawing.Size(53, 13)
        Me.lblSEmployee.TabIndex = 59
        Me.lblSEmployee.Text = "Employee"
        '
        'cboSEmployee
        '
        Me.cboSEmployee.FormattingEnabled = True
        Me.cboSEmployee.Location = New System.Drawing.Point(70, 70)
        Me.cboSEmployee.Name = "cboSEmployee"
        Me.cboSEmployee.Size = New System.Drawing.Size(212, 21)
        Me.cboSEmployee.TabIndex = 58
        '
        'btnShowAll
        '
        Me.btnShowAll.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnShowAll.Location = New System.Drawing.Point(207, 103)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 5
        Me.btnShowAll.Text = "Show All "
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSearch.Location = New System.Drawing.Point(89, 103)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'dtpSExpFromDate
        '
        Me.dtpSExpFromDate.Checked = False
        Me.dtpSExpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSExpFromDate.Location = New System.Drawing.Point(70, 10)
        Me.dtpSExpFromDate.Name = "dtpSExpFromDate"
        Me.dtpSExpFromDate.ShowCheckBox = True
        Me.dtpSExpFromDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpSExpFromDate.TabIndex = 30
        '
        'lblSFromDate
        '
        Me.lblSFromDate.AutoSize = True
        Me.lblSFromDate.Location = New System.Drawing.Point(12, 14)
        Me.lblSFromDate.Name = "lblSFromDate"
        Me.lblSFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblSFromDate.TabIndex = 32
        Me.lblSFromDate.Text = "From Date"
        '
        'txtEmpName
        '
        Me.txtEmpName.Enabled = False
        Me.txtEmpName.Location = New System.Drawing.Point(111, 273)
        Me.txtEmpName.MaxLength = 100
        Me.txtEmpName.Name = "txtEmpName"
        Me.txtEmpName.Size = New System.Drawing.Size(200, 21)
        Me.txtEmpName.TabIndex = 58
        Me.txtEmpName.Visible = False
        '
        'ugbDetails
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance13
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblExpDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblExse)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblExp)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance14
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1022, 58)
        Me.ugbDetails.TabIndex = 670
        '
        'lblExpDet
        '
        Me.lblExpDet.AutoSize = True
        Me.lblExpDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblExpDet.Location = New System.Drawing.Point(161, 11)
        Me.lblExpDet.Name = "lblExpDet"
        Me.lblExpDet.Size = New System.Drawing.Size(107, 32)
        Me.lblExpDet.TabIndex = 668
        Me.lblExpDet.Text = "Details"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(265, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 667
        '
        'lblExse
        '
        Me.lblExse.AutoSize = True
        Me.lblExse.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExse.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblExse.Location = New System.Drawing.Point(811, 25)
        Me.lblExse.Name = "lblExse"
        Me.lblExse.Size = New System.Drawing.Size(0, 18)
        Me.lblExse.TabIndex = 663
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
        'lblExp
        '
        Me.lblExp.AutoSize = True
        Me.lblExp.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExp.ForeColor = System.Drawing.Color.White
        Me.lblExp.Location = New System.Drawing.Point(39, 11)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(128, 32)
        Me.lblExp.TabIndex = 664
        Me.lblExp.Text = "Expense"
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
        'frmExpense
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.txtEmpName)
        Me.Controls.Add(Me.grpsearch)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.lblSubtask)
        Me.Controls.Add(Me.lblTask)
        Me.Controls.Add(Me.cboSubtask)
        Me.Controls.Add(Me.cboTask)
        Me.Controls.Add(Me.utcExpense)
        Me.Controls.Add(Me.btnRefWork)
        Me.Controls.Add(Me.btnAddWork)
        Me.Controls.Add(Me.cboWork)
        Me.Controls.Add(Me.lblWork)
        Me.Controls.Add(Me.btnRefProject)
        Me.Controls.Add(Me.btnAddProject)
        Me.Controls.Add(Me.cboProject)
        Me.Controls.Add(Me.lblProject)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.dtpExpDate)
        Me.Controls.Add(Me.lblExpenseDate)
        Me.Controls.Add(Me.grdExpense)
        Me.Controls.Add(Me.tsExpense)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmExpense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expense"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcExpenseDetails.ResumeLayout(False)
        Me.utpcExpenseDetails.PerformLayout()
        CType(Me.grdExpDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcLink.ResumeLayout(False)
        CType(Me.grdExpLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcAttachment.ResumeLayout(False)
        CType(Me.grdExpAttchment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcFTP.ResumeLayout(False)
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsExpense.ResumeLayout(False)
        Me.tsExpense.PerformLayout()
        CType(Me.grdExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcExpense.ResumeLayout(False)
        CType(Me.grpsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpsearch.ResumeLayout(False)
        Me.uegbpSubmitTimesheet.ResumeLayout(False)
        Me.uegbpSubmitTimesheet.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
