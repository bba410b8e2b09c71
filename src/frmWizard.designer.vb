Partial Class frmWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tcTTWizard = New System.Windows.Forms.TabControl()
        Me.tpIntroduction = New System.Windows.Forms.TabPage()
        Me.lblIntro = New System.Windows.Forms.Label()
        Me.btnIntroClose = New System.Windows.Forms.Button()
        Me.btnNxtEmployee = New System.Windows.Forms.Button()
        Me.tpEmployee = New System.Windows.Forms.TabPage()
        Me.btnNextRM = New System.Windows.Forms.Button()
        Me.ufteEmp = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblemp = New System.Windows.Forms.Label()
        Me.pbEmp = New System.Windows.Forms.PictureBox()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.btnIntro = New System.Windows.Forms.Button()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtEmployee = New System.Windows.Forms.TextBox()
        Me.tpReportingManager = New System.Windows.Forms.TabPage()
        Me.lblRM = New System.Windows.Forms.Label()
        Me.ufteRM = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbRM = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbRM = New System.Windows.Forms.PictureBox()
        Me.lblRMM = New System.Windows.Forms.Label()
        Me.lblRep = New System.Windows.Forms.Label()
        Me.cboRM = New System.Windows.Forms.ComboBox()
        Me.tpProject = New System.Windows.Forms.TabPage()
        Me.btnNxtTask = New System.Windows.Forms.Button()
        Me.ufteProject = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbPro = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbProject = New System.Windows.Forms.PictureBox()
        Me.lblProD = New System.Windows.Forms.Label()
        Me.lblProjc = New System.Windows.Forms.Label()
        Me.lblPro = New System.Windows.Forms.Label()
        Me.lblProjectManager = New System.Windows.Forms.Label()
        Me.cboProjectManager = New System.Windows.Forms.ComboBox()
        Me.btnClosePro = New System.Windows.Forms.Button()
        Me.txtProject = New System.Windows.Forms.TextBox()
        Me.rbProject = New System.Windows.Forms.RadioButton()
        Me.rbNoProject = New System.Windows.Forms.RadioButton()
        Me.btnPreRM = New System.Windows.Forms.Button()
        Me.tpTask = New System.Windows.Forms.TabPage()
        Me.btnNxtExpense = New System.Windows.Forms.Button()
        Me.ufteTask = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbTask = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbTask = New System.Windows.Forms.PictureBox()
        Me.lblTskDet = New System.Windows.Forms.Label()
        Me.lblt = New System.Windows.Forms.Label()
        Me.lblTk = New System.Windows.Forms.Label()
        Me.lbltsk = New System.Windows.Forms.Label()
        Me.btnAddItemAll = New System.Windows.Forms.Button()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.btnCloseTsk = New System.Windows.Forms.Button()
        Me.cboTask = New System.Windows.Forms.ComboBox()
        Me.btnPreProject = New System.Windows.Forms.Button()
        Me.lstTask = New System.Windows.Forms.ListBox()
        Me.txtTask = New System.Windows.Forms.TextBox()
        Me.tpExpense = New System.Windows.Forms.TabPage()
        Me.btnNextWeeklyOff = New System.Windows.Forms.Button()
        Me.lblExpType = New System.Windows.Forms.Label()
        Me.ufteExpense = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbExpense = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbExpense = New System.Windows.Forms.PictureBox()
        Me.lblExpDet = New System.Windows.Forms.Label()
        Me.lblex = New System.Windows.Forms.Label()
        Me.lblexp = New System.Windows.Forms.Label()
        Me.btnAddItemAllExp = New System.Windows.Forms.Button()
        Me.btnItemAddExp = New System.Windows.Forms.Button()
        Me.btnCloseExpenseType = New System.Windows.Forms.Button()
        Me.btnpreTask = New System.Windows.Forms.Button()
        Me.lstExpenseType = New System.Windows.Forms.ListBox()
        Me.txtExpenseType = New System.Windows.Forms.TextBox()
        Me.tpWeeklyOff = New System.Windows.Forms.TabPage()
        Me.btnNxtLeave = New System.Windows.Forms.Button()
        Me.lblSwo = New System.Windows.Forms.Label()
        Me.ufteWeekOff = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbWO = New Infragistics.Win.Misc.UltraGroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblOff = New System.Windows.Forms.Label()
        Me.lblWee = New System.Windows.Forms.Label()
        Me.btnCloseWO = New System.Windows.Forms.Button()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.chkSaturday = New System.Windows.Forms.CheckBox()
        Me.chkFriday = New System.Windows.Forms.CheckBox()
        Me.chkThursday = New System.Windows.Forms.CheckBox()
        Me.chkWednesday = New System.Windows.Forms.CheckBox()
        Me.chkTuesday = New System.Windows.Forms.CheckBox()
        Me.chkMonday = New System.Windows.Forms.CheckBox()
        Me.chkSunday = New System.Windows.Forms.CheckBox()
        Me.btnPreExpense = New System.Windows.Forms.Button()
        Me.tpLeave = New System.Windows.Forms.TabPage()
        Me.dtpEffectiveDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEffectiveDate = New System.Windows.Forms.Label()
        Me.btnNxtOT = New System.Windows.Forms.Button()
        Me.ufteLv = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbLeave = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbLeave = New System.Windows.Forms.PictureBox()
        Me.lblLvDetails = New System.Windows.Forms.Label()
        Me.lbllvTt = New System.Windows.Forms.Label()
        Me.lbllv = New System.Windows.Forms.Label()
        Me.txtLeave = New System.Windows.Forms.TextBox()
        Me.btnLvClose = New System.Windows.Forms.Button()
        Me.btnPreWO = New System.Windows.Forms.Button()
        Me.tpOT = New System.Windows.Forms.TabPage()
        Me.btnNextBD = New System.Windows.Forms.Button()
        Me.ufteOT = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbOT = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbOT = New System.Windows.Forms.PictureBox()
        Me.lblOTOr = New System.Windows.Forms.Label()
        Me.lblHot = New System.Windows.Forms.Label()
        Me.lblOtReason = New System.Windows.Forms.Label()
        Me.txtOTHours = New System.Windows.Forms.TextBox()
        Me.btnCloseOT = New System.Windows.Forms.Button()
        Me.txtOTReason = New System.Windows.Forms.TextBox()
        Me.rbCOT = New System.Windows.Forms.RadioButton()
        Me.rbNNCOT = New System.Windows.Forms.RadioButton()
        Me.btnPreLeave = New System.Windows.Forms.Button()
        Me.tpBDEntry = New System.Windows.Forms.TabPage()
        Me.btnNxtTU = New System.Windows.Forms.Button()
        Me.ufteBDE = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.ugbBDE = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbBDE = New System.Windows.Forms.PictureBox()
        Me.lblde = New System.Windows.Forms.Label()
        Me.lblbk = New System.Windows.Forms.Label()
        Me.txtBDEntry = New System.Windows.Forms.TextBox()
        Me.btnCloseBDE = New System.Windows.Forms.Button()
        Me.lblAllowBDE = New System.Windows.Forms.Label()
        Me.rbAllow = New System.Windows.Forms.RadioButton()
        Me.rbDNAllow = New System.Windows.Forms.RadioButton()
        Me.btnPreOT = New System.Windows.Forms.Button()
        Me.tpDMS = New System.Windows.Forms.TabPage()
        Me.UltraFormattedTextEditor1 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.btnNxtTnk = New System.Windows.Forms.Button()
        Me.btnDMSSkip = New System.Windows.Forms.Button()
        Me.btnPrevBDE = New System.Windows.Forms.Button()
        Me.btnDMS = New System.Windows.Forms.Button()
        Me.txtDMSPath = New System.Windows.Forms.TextBox()
        Me.lblDmspath = New System.Windows.Forms.Label()
        Me.ugbDMS = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pbDMS = New System.Windows.Forms.PictureBox()
        Me.lblSettings = New System.Windows.Forms.Label()
        Me.lblDMS = New System.Windows.Forms.Label()
        Me.tpThankyou = New System.Windows.Forms.TabPage()
        Me.btnCloseTnk = New System.Windows.Forms.Button()
        Me.lblThankYou = New System.Windows.Forms.Label()
        Me.btnPreBD = New System.Windows.Forms.Button()
        Me.btnNxtProject = New System.Windows.Forms.Button()
        Me.btnCloseEmp = New System.Windows.Forms.Button()
        Me.btnPreEmp = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.ttWizard = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFinishNew = New System.Windows.Forms.Button()
        Me.btnPreviousNew = New System.Windows.Forms.Button()
        Me.btnNextNew = New System.Windows.Forms.Button()
        Me.btnSkipNew = New System.Windows.Forms.Button()
        Me.tcTTWizard.SuspendLayout()
        Me.tpIntroduction.SuspendLayout()
        Me.tpEmployee.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.pbEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpReportingManager.SuspendLayout()
        CType(Me.ugbRM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbRM.SuspendLayout()
        CType(Me.pbRM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpProject.SuspendLayout()
        CType(Me.ugbPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbPro.SuspendLayout()
        CType(Me.pbProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpTask.SuspendLayout()
        CType(Me.ugbTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbTask.SuspendLayout()
        CType(Me.pbTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpExpense.SuspendLayout()
        CType(Me.ugbExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbExpense.SuspendLayout()
        CType(Me.pbExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpWeeklyOff.SuspendLayout()
        CType(Me.ugbWO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbWO.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpLeave.SuspendLayout()
        CType(Me.ugbLeave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbLeave.SuspendLayout()
        CType(Me.pbLeave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpOT.SuspendLayout()
        CType(Me.ugbOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbOT.SuspendLayout()
        CType(Me.pbOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBDEntry.SuspendLayout()
        CType(Me.ugbBDE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbBDE.SuspendLayout()
        CType(Me.pbBDE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDMS.SuspendLayout()
        CType(Me.ugbDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDMS.SuspendLayout()
        CType(Me.pbDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpThankyou.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcTTWizard
        '
        Me.tcTTWizard.Controls.Add(Me.tpIntroduction)
        Me.tcTTWizard.Controls.Add(Me.tpEmployee)
        Me.tcTTWizard.Controls.Add(Me.tpReportingManager)
        Me.tcTTWizard.Controls.Add(Me.tpProject)
        Me.tcTTWizard.Controls.Add(Me.tpTask)
        Me.tcTTWizard.Controls.Add(Me.tpExpense)
        Me.tcTTWizard.Controls.Add(Me.tpWeeklyOff)
        Me.tcTTWizard.Controls.Add(Me.tpLeave)
        Me.tcTTWizard.Controls.Add(Me.tpOT)
        Me.tcTTWizard.Controls.Add(Me.tpBDEntry)
        Me.tcTTWizard.Controls.Add(Me.tpDMS)
        Me.tcTTWizard.Controls.Add(Me.tpThankyou)
        Me.tcTTWizard.Location = New System.Drawing.Point(0, 1)
        Me.tcTTWizard.Name = "tcTTWizard"
        Me.tcTTWizard.SelectedIndex = 0
        Me.tcTTWizard.Size = New System.Drawing.Size(864, 512)
        Me.tcTTWizard.TabIndex = 0
        '
        'tpIntroduction
        '
        Me.tpIntroduction.AutoScroll = True
        Me.tpIntroduction.BackColor = System.Drawing.Color.Moccasin
        Me.tpIntroduction.BackgroundImage = Global.TimeTracker.My.Resources.Resources.wizard_main
        Me.tpIntroduction.Controls.Add(Me.lblIntro)
        Me.tpIntroduction.Controls.Add(Me.btnIntroClose)
        Me.tpIntroduction.Controls.Add(Me.btnNxtEmployee)
        Me.tpIntroduction.Location = New System.Drawing.Point(4, 22)
        Me.tpIntroduction.Name = "tpIntroduction"
        Me.tpIntroduction.Padding = New System.Windows.Forms.Padding(3)
        Me.tpIntroduction.Size = New System.Drawing.Size(856, 486)
        Me.tpIntroduction.TabIndex = 0
        Me.tpIntroduction.Text = "Introduction"
        Me.tpIntroduction.UseVisualStyleBackColor = True
        '
        'lblIntro
        '
        Me.lblIntro.AutoSize = True
        Me.lblIntro.BackColor = System.Drawing.Color.Transparent
        Me.lblIntro.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntro.Location = New System.Drawing.Point(128, 417)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(482, 32)
        Me.lblIntro.TabIndex = 27
        Me.lblIntro.Text = "This wizard will help you create basic master data for your organization" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "We strongly recommend you t" & _
            "o follow each step carefully."
        Me.lblIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnIntroClose
        '
        Me.btnIntroClose.BackColor = System.Drawing.Color.Transparent
        Me.btnIntroClose.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnIntroClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIntroClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnIntroClose.FlatAppearance.BorderSize = 0
        Me.btnIntroClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnIntroClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnIntroClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntroClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIntroClose.Location = New System.Drawing.Point(-5, 520)
        Me.btnIntroClose.Name = "btnIntroClose"
        Me.btnIntroClose.Size = New System.Drawing.Size(102, 30)
        Me.btnIntroClose.TabIndex = 26
        Me.btnIntroClose.Text = "Skip"
        Me.btnIntroClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnIntroClose, "Skip Wizard")
        Me.btnIntroClose.UseVisualStyleBackColor = False
        '
        'btnNxtEmployee
        '
        Me.btnNxtEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtEmployee.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtEmployee.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtEmployee.FlatAppearance.BorderSize = 0
        Me.btnNxtEmployee.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtEmployee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtEmployee.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtEmployee.Name = "btnNxtEmployee"
        Me.btnNxtEmployee.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtEmployee.TabIndex = 4
        Me.btnNxtEmployee.Text = "Next"
        Me.btnNxtEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtEmployee, "Click Next to Continue")
        Me.btnNxtEmployee.UseVisualStyleBackColor = False
        '
        'tpEmployee
        '
        Me.tpEmployee.BackColor = System.Drawing.Color.White
        Me.tpEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tpEmployee.Controls.Add(Me.btnNextRM)
        Me.tpEmployee.Controls.Add(Me.ufteEmp)
        Me.tpEmployee.Controls.Add(Me.ugbDetails)
        Me.tpEmployee.Controls.Add(Me.btnIntro)
        Me.tpEmployee.Controls.Add(Me.lblEmployee)
        Me.tpEmployee.Controls.Add(Me.btnClose)
        Me.tpEmployee.Controls.Add(Me.txtEmployee)
        Me.tpEmployee.Location = New System.Drawing.Point(4, 22)
        Me.tpEmployee.Name = "tpEmployee"
        Me.tpEmployee.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEmployee.Size = New System.Drawing.Size(856, 486)
        Me.tpEmployee.TabIndex = 1
        Me.tpEmployee.Text = "Employee"
        '
        'btnNextRM
        '
        Me.btnNextRM.BackColor = System.Drawing.Color.Transparent
        Me.btnNextRM.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNextRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNextRM.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNextRM.FlatAppearance.BorderSize = 0
        Me.btnNextRM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNextRM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNextRM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextRM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextRM.Location = New System.Drawing.Point(526, 520)
        Me.btnNextRM.Name = "btnNextRM"
        Me.btnNextRM.Size = New System.Drawing.Size(97, 30)
        Me.btnNextRM.TabIndex = 668
        Me.btnNextRM.Text = "Next"
        Me.btnNextRM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNextRM, "Next")
        Me.btnNextRM.UseVisualStyleBackColor = False
        '
        'ufteEmp
        '
        Appearance4.BackColor = System.Drawing.Color.Ivory
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.ItalicAsString = "False"
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.FontData.SizeInPoints = 8.25!
        Appearance4.FontData.StrikeoutAsString = "False"
        Appearance4.FontData.UnderlineAsString = "False"
        Me.ufteEmp.Appearance = Appearance4
        Me.ufteEmp.Location = New System.Drawing.Point(34, 382)
        Me.ufteEmp.Name = "ufteEmp"
        Me.ufteEmp.ReadOnly = True
        Me.ufteEmp.Size = New System.Drawing.Size(624, 99)
        Me.ufteEmp.TabIndex = 666
        Me.ufteEmp.Value = resources.GetString("ufteEmp.Value")
        '
        'ugbDetails
        '
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance11
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblemp)
        Me.ugbDetails.Controls.Add(Me.pbEmp)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance1
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(1, 18)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(696, 58)
        Me.ugbDetails.TabIndex = 665
        '
        'lblemp
        '
        Me.lblemp.AutoSize = True
        Me.lblemp.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblemp.ForeColor = System.Drawing.Color.White
        Me.lblemp.Location = New System.Drawing.Point(29, 11)
        Me.lblemp.Name = "lblemp"
        Me.lblemp.Size = New System.Drawing.Size(146, 32)
        Me.lblemp.TabIndex = 664
        Me.lblemp.Text = "Employee"
        '
        'pbEmp
        '
        Me.pbEmp.BackColor = System.Drawing.Color.Transparent
        Me.pbEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbEmp.Image = Global.TimeTracker.My.Resources.Resources.employee_wizard
        Me.pbEmp.Location = New System.Drawing.Point(607, 4)
        Me.pbEmp.Name = "pbEmp"
        Me.pbEmp.Size = New System.Drawing.Size(52, 50)
        Me.pbEmp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbEmp.TabIndex = 673
        Me.pbEmp.TabStop = False
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(169, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(107, 32)
        Me.lblProDet.TabIndex = 671
        Me.lblProDet.Text = "Details"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(150, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 669
        '
        'btnIntro
        '
        Me.btnIntro.BackColor = System.Drawing.Color.Transparent
        Me.btnIntro.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnIntro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIntro.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnIntro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnIntro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnIntro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntro.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIntro.Location = New System.Drawing.Point(359, 520)
        Me.btnIntro.Name = "btnIntro"
        Me.btnIntro.Size = New System.Drawing.Size(151, 30)
        Me.btnIntro.TabIndex = 4
        Me.btnIntro.Text = "Previous"
        Me.btnIntro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnIntro, "Previous")
        Me.btnIntro.UseVisualStyleBackColor = False
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.Location = New System.Drawing.Point(33, 102)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(222, 32)
        Me.lblEmployee.TabIndex = 6
        Me.lblEmployee.Text = "Please enter Employee Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each employee in new line"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(-5, 520)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 30)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Skip"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnClose, "Skip Wizard")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtEmployee
        '
        Me.txtEmployee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployee.Location = New System.Drawing.Point(36, 137)
        Me.txtEmployee.Multiline = True
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmployee.Size = New System.Drawing.Size(255, 203)
        Me.txtEmployee.TabIndex = 1
        Me.ttToolTip.SetToolTip(Me.txtEmployee, "Press Enter to enter new line")
        '
        'tpReportingManager
        '
        Me.tpReportingManager.BackColor = System.Drawing.Color.White
        Me.tpReportingManager.Controls.Add(Me.lblRM)
        Me.tpReportingManager.Controls.Add(Me.ufteRM)
        Me.tpReportingManager.Controls.Add(Me.ugbRM)
        Me.tpReportingManager.Controls.Add(Me.cboRM)
        Me.tpReportingManager.Location = New System.Drawing.Point(4, 22)
        Me.tpReportingManager.Name = "tpReportingManager"
        Me.tpReportingManager.Size = New System.Drawing.Size(856, 486)
        Me.tpReportingManager.TabIndex = 2
        Me.tpReportingManager.Text = "Reporting Manager"
        '
        'lblRM
        '
        Me.lblRM.AutoSize = True
        Me.lblRM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRM.Location = New System.Drawing.Point(33, 101)
        Me.lblRM.Name = "lblRM"
        Me.lblRM.Size = New System.Drawing.Size(212, 16)
        Me.lblRM.TabIndex = 668
        Me.lblRM.Text = "Please select reporting manger"
        '
        'ufteRM
        '
        Appearance12.BackColor = System.Drawing.Color.Ivory
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.ItalicAsString = "False"
        Appearance12.FontData.Name = "Tahoma"
        Appearance12.FontData.SizeInPoints = 8.25!
        Appearance12.FontData.StrikeoutAsString = "False"
        Appearance12.FontData.UnderlineAsString = "False"
        Me.ufteRM.Appearance = Appearance12
        Me.ufteRM.Location = New System.Drawing.Point(34, 382)
        Me.ufteRM.Name = "ufteRM"
        Me.ufteRM.ReadOnly = True
        Me.ufteRM.Size = New System.Drawing.Size(624, 99)
        Me.ufteRM.TabIndex = 667
        Me.ufteRM.Value = resources.GetString("ufteRM.Value")
        '
        'ugbRM
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbRM.Appearance = Appearance13
        Me.ugbRM.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbRM.Controls.Add(Me.pbRM)
        Me.ugbRM.Controls.Add(Me.lblRMM)
        Me.ugbRM.Controls.Add(Me.lblRep)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbRM.HeaderAppearance = Appearance14
        Me.ugbRM.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbRM.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbRM.Location = New System.Drawing.Point(0, 18)
        Me.ugbRM.Name = "ugbRM"
        Me.ugbRM.Size = New System.Drawing.Size(696, 58)
        Me.ugbRM.TabIndex = 666
        '
        'pbRM
        '
        Me.pbRM.BackColor = System.Drawing.Color.Transparent
        Me.pbRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbRM.Image = Global.TimeTracker.My.Resources.Resources.project_manager_wizard
        Me.pbRM.Location = New System.Drawing.Point(608, 4)
        Me.pbRM.Name = "pbRM"
        Me.pbRM.Size = New System.Drawing.Size(36, 50)
        Me.pbRM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbRM.TabIndex = 674
        Me.pbRM.TabStop = False
        '
        'lblRMM
        '
        Me.lblRMM.AutoSize = True
        Me.lblRMM.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRMM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRMM.Location = New System.Drawing.Point(176, 9)
        Me.lblRMM.Name = "lblRMM"
        Me.lblRMM.Size = New System.Drawing.Size(132, 32)
        Me.lblRMM.TabIndex = 670
        Me.lblRMM.Text = "Manager"
        '
        'lblRep
        '
        Me.lblRep.AutoSize = True
        Me.lblRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRep.ForeColor = System.Drawing.Color.White
        Me.lblRep.Location = New System.Drawing.Point(29, 9)
        Me.lblRep.Name = "lblRep"
        Me.lblRep.Size = New System.Drawing.Size(147, 32)
        Me.lblRep.TabIndex = 664
        Me.lblRep.Text = "Reporting"
        '
        'cboRM
        '
        Me.cboRM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRM.FormattingEnabled = True
        Me.cboRM.Location = New System.Drawing.Point(35, 122)
        Me.cboRM.Name = "cboRM"
        Me.cboRM.Size = New System.Drawing.Size(210, 24)
        Me.cboRM.TabIndex = 1
        '
        'tpProject
        '
        Me.tpProject.BackColor = System.Drawing.Color.White
        Me.tpProject.Controls.Add(Me.btnNxtTask)
        Me.tpProject.Controls.Add(Me.ufteProject)
        Me.tpProject.Controls.Add(Me.ugbPro)
        Me.tpProject.Controls.Add(Me.lblPro)
        Me.tpProject.Controls.Add(Me.lblProjectManager)
        Me.tpProject.Controls.Add(Me.cboProjectManager)
        Me.tpProject.Controls.Add(Me.btnClosePro)
        Me.tpProject.Controls.Add(Me.txtProject)
        Me.tpProject.Controls.Add(Me.rbProject)
        Me.tpProject.Controls.Add(Me.rbNoProject)
        Me.tpProject.Controls.Add(Me.btnPreRM)
        Me.tpProject.Location = New System.Drawing.Point(4, 22)
        Me.tpProject.Name = "tpProject"
        Me.tpProject.Size = New System.Drawing.Size(856, 486)
        Me.tpProject.TabIndex = 3
        Me.tpProject.Text = "Project"
        '
        'btnNxtTask
        '
        Me.btnNxtTask.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtTask.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtTask.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtTask.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtTask.FlatAppearance.BorderSize = 0
        Me.btnNxtTask.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtTask.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtTask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtTask.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtTask.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtTask.Name = "btnNxtTask"
        Me.btnNxtTask.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtTask.TabIndex = 670
        Me.btnNxtTask.Text = "Next"
        Me.btnNxtTask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtTask, "Next")
        Me.btnNxtTask.UseVisualStyleBackColor = False
        '
        'ufteProject
        '
        Appearance8.BackColor = System.Drawing.Color.Ivory
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.ItalicAsString = "False"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.FontData.SizeInPoints = 8.25!
        Appearance8.FontData.StrikeoutAsString = "False"
        Appearance8.FontData.UnderlineAsString = "False"
        Me.ufteProject.Appearance = Appearance8
        Me.ufteProject.Location = New System.Drawing.Point(34, 375)
        Me.ufteProject.Name = "ufteProject"
        Me.ufteProject.ReadOnly = True
        Me.ufteProject.Size = New System.Drawing.Size(624, 99)
        Me.ufteProject.TabIndex = 668
        Me.ufteProject.Value = resources.GetString("ufteProject.Value")
        '
        'ugbPro
        '
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbPro.Appearance = Appearance9
        Me.ugbPro.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbPro.Controls.Add(Me.pbProject)
        Me.ugbPro.Controls.Add(Me.lblProD)
        Me.ugbPro.Controls.Add(Me.lblProjc)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbPro.HeaderAppearance = Appearance10
        Me.ugbPro.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbPro.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbPro.Location = New System.Drawing.Point(0, 0)
        Me.ugbPro.Name = "ugbPro"
        Me.ugbPro.Size = New System.Drawing.Size(696, 58)
        Me.ugbPro.TabIndex = 667
        '
        'pbProject
        '
        Me.pbProject.BackColor = System.Drawing.Color.Transparent
        Me.pbProject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbProject.Image = Global.TimeTracker.My.Resources.Resources.project_wizard
        Me.pbProject.Location = New System.Drawing.Point(607, 0)
        Me.pbProject.Name = "pbProject"
        Me.pbProject.Size = New System.Drawing.Size(58, 50)
        Me.pbProject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbProject.TabIndex = 674
        Me.pbProject.TabStop = False
        '
        'lblProD
        '
        Me.lblProD.AutoSize = True
        Me.lblProD.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProD.Location = New System.Drawing.Point(138, 12)
        Me.lblProD.Name = "lblProD"
        Me.lblProD.Size = New System.Drawing.Size(107, 32)
        Me.lblProD.TabIndex = 671
        Me.lblProD.Text = "Details"
        '
        'lblProjc
        '
        Me.lblProjc.AutoSize = True
        Me.lblProjc.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjc.ForeColor = System.Drawing.Color.White
        Me.lblProjc.Location = New System.Drawing.Point(29, 12)
        Me.lblProjc.Name = "lblProjc"
        Me.lblProjc.Size = New System.Drawing.Size(109, 32)
        Me.lblProjc.TabIndex = 664
        Me.lblProjc.Text = "Project"
        '
        'lblPro
        '
        Me.lblPro.AutoSize = True
        Me.lblPro.BackColor = System.Drawing.Color.Transparent
        Me.lblPro.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPro.ForeColor = System.Drawing.Color.Black
        Me.lblPro.Location = New System.Drawing.Point(31, 205)
        Me.lblPro.Name = "lblPro"
        Me.lblPro.Size = New System.Drawing.Size(207, 32)
        Me.lblPro.TabIndex = 14
        Me.lblPro.Text = "Please enter Project Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each Project in new li" & _
            "ne" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblProjectManager
        '
        Me.lblProjectManager.AutoSize = True
        Me.lblProjectManager.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectManager.Location = New System.Drawing.Point(33, 173)
        Me.lblProjectManager.Name = "lblProjectManager"
        Me.lblProjectManager.Size = New System.Drawing.Size(116, 16)
        Me.lblProjectManager.TabIndex = 13
        Me.lblProjectManager.Text = "Project Manager"
        '
        'cboProjectManager
        '
        Me.cboProjectManager.Enabled = False
        Me.cboProjectManager.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProjectManager.FormattingEnabled = True
        Me.cboProjectManager.Location = New System.Drawing.Point(239, 170)
        Me.cboProjectManager.Name = "cboProjectManager"
        Me.cboProjectManager.Size = New System.Drawing.Size(255, 24)
        Me.cboProjectManager.TabIndex = 12
        '
        'btnClosePro
        '
        Me.btnClosePro.BackColor = System.Drawing.Color.Transparent
        Me.btnClosePro.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnClosePro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClosePro.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClosePro.FlatAppearance.BorderSize = 0
        Me.btnClosePro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnClosePro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnClosePro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClosePro.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClosePro.Location = New System.Drawing.Point(-5, 520)
        Me.btnClosePro.Name = "btnClosePro"
        Me.btnClosePro.Size = New System.Drawing.Size(102, 30)
        Me.btnClosePro.TabIndex = 11
        Me.btnClosePro.Text = "Skip"
        Me.btnClosePro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnClosePro, "Skip Wizard")
        Me.btnClosePro.UseVisualStyleBackColor = False
        '
        'txtProject
        '
        Me.txtProject.Enabled = False
        Me.txtProject.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProject.Location = New System.Drawing.Point(239, 200)
        Me.txtProject.Multiline = True
        Me.txtProject.Name = "txtProject"
        Me.txtProject.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProject.Size = New System.Drawing.Size(255, 104)
        Me.txtProject.TabIndex = 2
        '
        'rbProject
        '
        Me.rbProject.AutoSize = True
        Me.rbProject.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbProject.Location = New System.Drawing.Point(36, 136)
        Me.rbProject.Name = "rbProject"
        Me.rbProject.Size = New System.Drawing.Size(119, 20)
        Me.rbProject.TabIndex = 1
        Me.rbProject.Text = "Define Project"
        Me.rbProject.UseVisualStyleBackColor = True
        '
        'rbNoProject
        '
        Me.rbNoProject.AutoSize = True
        Me.rbNoProject.Checked = True
        Me.rbNoProject.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNoProject.Location = New System.Drawing.Point(36, 107)
        Me.rbNoProject.Name = "rbNoProject"
        Me.rbNoProject.Size = New System.Drawing.Size(95, 20)
        Me.rbNoProject.TabIndex = 0
        Me.rbNoProject.TabStop = True
        Me.rbNoProject.Text = "No Project"
        Me.rbNoProject.UseVisualStyleBackColor = True
        '
        'btnPreRM
        '
        Me.btnPreRM.BackColor = System.Drawing.Color.Transparent
        Me.btnPreRM.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreRM.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreRM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreRM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreRM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreRM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreRM.Location = New System.Drawing.Point(444, 520)
        Me.btnPreRM.Name = "btnPreRM"
        Me.btnPreRM.Size = New System.Drawing.Size(151, 30)
        Me.btnPreRM.TabIndex = 10
        Me.btnPreRM.Text = "Previous"
        Me.btnPreRM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreRM, "Previous")
        Me.btnPreRM.UseVisualStyleBackColor = False
        '
        'tpTask
        '
        Me.tpTask.BackColor = System.Drawing.Color.White
        Me.tpTask.Controls.Add(Me.btnNxtExpense)
        Me.tpTask.Controls.Add(Me.ufteTask)
        Me.tpTask.Controls.Add(Me.ugbTask)
        Me.tpTask.Controls.Add(Me.lblTk)
        Me.tpTask.Controls.Add(Me.lbltsk)
        Me.tpTask.Controls.Add(Me.btnAddItemAll)
        Me.tpTask.Controls.Add(Me.btnAddItem)
        Me.tpTask.Controls.Add(Me.btnCloseTsk)
        Me.tpTask.Controls.Add(Me.cboTask)
        Me.tpTask.Controls.Add(Me.btnPreProject)
        Me.tpTask.Controls.Add(Me.lstTask)
        Me.tpTask.Controls.Add(Me.txtTask)
        Me.tpTask.Location = New System.Drawing.Point(4, 22)
        Me.tpTask.Name = "tpTask"
        Me.tpTask.Size = New System.Drawing.Size(856, 486)
        Me.tpTask.TabIndex = 4
        Me.tpTask.Text = "Task"
        '
        'btnNxtExpense
        '
        Me.btnNxtExpense.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtExpense.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtExpense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtExpense.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtExpense.FlatAppearance.BorderSize = 0
        Me.btnNxtExpense.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtExpense.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtExpense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtExpense.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtExpense.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtExpense.Name = "btnNxtExpense"
        Me.btnNxtExpense.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtExpense.TabIndex = 671
        Me.btnNxtExpense.Text = "Next"
        Me.btnNxtExpense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtExpense, "Next")
        Me.btnNxtExpense.UseVisualStyleBackColor = False
        '
        'ufteTask
        '
        Appearance15.BackColor = System.Drawing.Color.Ivory
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.ItalicAsString = "False"
        Appearance15.FontData.Name = "Tahoma"
        Appearance15.FontData.SizeInPoints = 8.25!
        Appearance15.FontData.StrikeoutAsString = "False"
        Appearance15.FontData.UnderlineAsString = "False"
        Me.ufteTask.Appearance = Appearance15
        Me.ufteTask.Location = New System.Drawing.Point(34, 382)
        Me.ufteTask.Name = "ufteTask"
        Me.ufteTask.ReadOnly = True
        Me.ufteTask.Size = New System.Drawing.Size(624, 99)
        Me.ufteTask.TabIndex = 669
        Me.ufteTask.Value = resources.GetString("ufteTask.Value")
        '
        'ugbTask
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbTask.Appearance = Appearance18
        Me.ugbTask.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbTask.Controls.Add(Me.pbTask)
        Me.ugbTask.Controls.Add(Me.lblTskDet)
        Me.ugbTask.Controls.Add(Me.lblt)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbTask.HeaderAppearance = Appearance19
        Me.ugbTask.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbTask.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbTask.Location = New System.Drawing.Point(1, 18)
        Me.ugbTask.Name = "ugbTask"
        Me.ugbTask.Size = New System.Drawing.Size(696, 58)
        Me.ugbTask.TabIndex = 668
        '
        'pbTask
        '
        Me.pbTask.BackColor = System.Drawing.Color.Transparent
        Me.pbTask.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbTask.Image = Global.TimeTracker.My.Resources.Resources.task_wizard
        Me.pbTask.Location = New System.Drawing.Point(607, 0)
        Me.pbTask.Name = "pbTask"
        Me.pbTask.Size = New System.Drawing.Size(41, 50)
        Me.pbTask.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbTask.TabIndex = 674
        Me.pbTask.TabStop = False
        '
        'lblTskDet
        '
        Me.lblTskDet.AutoSize = True
        Me.lblTskDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTskDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTskDet.Location = New System.Drawing.Point(99, 12)
        Me.lblTskDet.Name = "lblTskDet"
        Me.lblTskDet.Size = New System.Drawing.Size(107, 32)
        Me.lblTskDet.TabIndex = 671
        Me.lblTskDet.Text = "Details"
        '
        'lblt
        '
        Me.lblt.AutoSize = True
        Me.lblt.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblt.ForeColor = System.Drawing.Color.White
        Me.lblt.Location = New System.Drawing.Point(24, 12)
        Me.lblt.Name = "lblt"
        Me.lblt.Size = New System.Drawing.Size(78, 32)
        Me.lblt.TabIndex = 664
        Me.lblt.Text = "Task"
        '
        'lblTk
        '
        Me.lblTk.AutoSize = True
        Me.lblTk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTk.Location = New System.Drawing.Point(386, 129)
        Me.lblTk.Name = "lblTk"
        Me.lblTk.Size = New System.Drawing.Size(213, 32)
        Me.lblTk.TabIndex = 23
        Me.lblTk.Text = "Please enter/select Task Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each Task" & _
            " in new line"
        '
        'lbltsk
        '
        Me.lbltsk.AutoSize = True
        Me.lbltsk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltsk.Location = New System.Drawing.Point(28, 109)
        Me.lbltsk.Name = "lbltsk"
        Me.lbltsk.Size = New System.Drawing.Size(180, 16)
        Me.lbltsk.TabIndex = 22
        Me.lbltsk.Text = "Select your business type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnAddItemAll
        '
        Me.btnAddItemAll.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddItemAll.Location = New System.Drawing.Point(313, 247)
        Me.btnAddItemAll.Name = "btnAddItemAll"
        Me.btnAddItemAll.Size = New System.Drawing.Size(46, 30)
        Me.btnAddItemAll.TabIndex = 21
        Me.btnAddItemAll.Text = ">>"
        Me.btnAddItemAll.UseVisualStyleBackColor = True
        '
        'btnAddItem
        '
        Me.btnAddItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddItem.Location = New System.Drawing.Point(313, 211)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(46, 30)
        Me.btnAddItem.TabIndex = 20
        Me.btnAddItem.Text = ">"
        Me.btnAddItem.UseVisualStyleBackColor = True
        '
        'btnCloseTsk
        '
        Me.btnCloseTsk.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseTsk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseTsk.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseTsk.FlatAppearance.BorderSize = 0
        Me.btnCloseTsk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseTsk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseTsk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseTsk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseTsk.Location = New System.Drawing.Point(-5, 520)
        Me.btnCloseTsk.Name = "btnCloseTsk"
        Me.btnCloseTsk.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseTsk.TabIndex = 14
        Me.btnCloseTsk.Text = "Skip"
        Me.btnCloseTsk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseTsk, "Skip Wizard")
        Me.btnCloseTsk.UseVisualStyleBackColor = True
        '
        'cboTask
        '
        Me.cboTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTask.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTask.FormattingEnabled = True
        Me.cboTask.Items.AddRange(New Object() {"Software", "Graphic Designer", "Computer Hardware/Networking", "Training Institute"})
        Me.cboTask.Location = New System.Drawing.Point(32, 131)
        Me.cboTask.Name = "cboTask"
        Me.cboTask.Size = New System.Drawing.Size(255, 24)
        Me.cboTask.TabIndex = 5
        '
        'btnPreProject
        '
        Me.btnPreProject.BackColor = System.Drawing.Color.Transparent
        Me.btnPreProject.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreProject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreProject.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreProject.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreProject.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreProject.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreProject.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreProject.Location = New System.Drawing.Point(444, 520)
        Me.btnPreProject.Name = "btnPreProject"
        Me.btnPreProject.Size = New System.Drawing.Size(151, 30)
        Me.btnPreProject.TabIndex = 13
        Me.btnPreProject.Text = "Previous"
        Me.btnPreProject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreProject, "Previous")
        Me.btnPreProject.UseVisualStyleBackColor = False
        '
        'lstTask
        '
        Me.lstTask.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTask.FormattingEnabled = True
        Me.lstTask.ItemHeight = 16
        Me.lstTask.Location = New System.Drawing.Point(32, 161)
        Me.lstTask.Name = "lstTask"
        Me.lstTask.ScrollAlwaysVisible = True
        Me.lstTask.Size = New System.Drawing.Size(255, 196)
        Me.lstTask.TabIndex = 4
        '
        'txtTask
        '
        Me.txtTask.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTask.Location = New System.Drawing.Point(389, 161)
        Me.txtTask.Multiline = True
        Me.txtTask.Name = "txtTask"
        Me.txtTask.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTask.Size = New System.Drawing.Size(255, 196)
        Me.txtTask.TabIndex = 3
        Me.txtTask.Text = "General" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lunch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Meeting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Payment Follow up" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Personal Work" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S" & _
            "upport"
        '
        'tpExpense
        '
        Me.tpExpense.BackColor = System.Drawing.Color.White
        Me.tpExpense.Controls.Add(Me.btnNextWeeklyOff)
        Me.tpExpense.Controls.Add(Me.lblExpType)
        Me.tpExpense.Controls.Add(Me.ufteExpense)
        Me.tpExpense.Controls.Add(Me.ugbExpense)
        Me.tpExpense.Controls.Add(Me.lblexp)
        Me.tpExpense.Controls.Add(Me.btnAddItemAllExp)
        Me.tpExpense.Controls.Add(Me.btnItemAddExp)
        Me.tpExpense.Controls.Add(Me.btnCloseExpenseType)
        Me.tpExpense.Controls.Add(Me.btnpreTask)
        Me.tpExpense.Controls.Add(Me.lstExpenseType)
        Me.tpExpense.Controls.Add(Me.txtExpenseType)
        Me.tpExpense.Location = New System.Drawing.Point(4, 22)
        Me.tpExpense.Name = "tpExpense"
        Me.tpExpense.Size = New System.Drawing.Size(856, 486)
        Me.tpExpense.TabIndex = 5
        Me.tpExpense.Text = "Expense"
        '
        'btnNextWeeklyOff
        '
        Me.btnNextWeeklyOff.BackColor = System.Drawing.Color.Transparent
        Me.btnNextWeeklyOff.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNextWeeklyOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNextWeeklyOff.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNextWeeklyOff.FlatAppearance.BorderSize = 0
        Me.btnNextWeeklyOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNextWeeklyOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNextWeeklyOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextWeeklyOff.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextWeeklyOff.Location = New System.Drawing.Point(601, 520)
        Me.btnNextWeeklyOff.Name = "btnNextWeeklyOff"
        Me.btnNextWeeklyOff.Size = New System.Drawing.Size(97, 30)
        Me.btnNextWeeklyOff.TabIndex = 673
        Me.btnNextWeeklyOff.Text = "Next"
        Me.btnNextWeeklyOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNextWeeklyOff, "Next")
        Me.btnNextWeeklyOff.UseVisualStyleBackColor = False
        '
        'lblExpType
        '
        Me.lblExpType.AutoSize = True
        Me.lblExpType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpType.Location = New System.Drawing.Point(33, 131)
        Me.lblExpType.Name = "lblExpType"
        Me.lblExpType.Size = New System.Drawing.Size(179, 16)
        Me.lblExpType.TabIndex = 671
        Me.lblExpType.Text = "Sample Expense Category"
        '
        'ufteExpense
        '
        Appearance16.BackColor = System.Drawing.Color.Ivory
        Appearance16.BorderColor = System.Drawing.Color.Silver
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.ItalicAsString = "False"
        Appearance16.FontData.Name = "Tahoma"
        Appearance16.FontData.SizeInPoints = 8.25!
        Appearance16.FontData.StrikeoutAsString = "False"
        Appearance16.FontData.UnderlineAsString = "False"
        Me.ufteExpense.Appearance = Appearance16
        Me.ufteExpense.Location = New System.Drawing.Point(34, 382)
        Me.ufteExpense.Name = "ufteExpense"
        Me.ufteExpense.ReadOnly = True
        Me.ufteExpense.Size = New System.Drawing.Size(624, 99)
        Me.ufteExpense.TabIndex = 670
        Me.ufteExpense.Value = resources.GetString("ufteExpense.Value")
        '
        'ugbExpense
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbExpense.Appearance = Appearance17
        Me.ugbExpense.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbExpense.Controls.Add(Me.pbExpense)
        Me.ugbExpense.Controls.Add(Me.lblExpDet)
        Me.ugbExpense.Controls.Add(Me.lblex)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbExpense.HeaderAppearance = Appearance7
        Me.ugbExpense.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbExpense.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbExpense.Location = New System.Drawing.Point(1, 18)
        Me.ugbExpense.Name = "ugbExpense"
        Me.ugbExpense.Size = New System.Drawing.Size(696, 58)
        Me.ugbExpense.TabIndex = 669
        '
        'pbExpense
        '
        Me.pbExpense.BackColor = System.Drawing.Color.Transparent
        Me.pbExpense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbExpense.Image = Global.TimeTracker.My.Resources.Resources.expense_wizard
        Me.pbExpense.Location = New System.Drawing.Point(591, 3)
        Me.pbExpense.Name = "pbExpense"
        Me.pbExpense.Size = New System.Drawing.Size(50, 50)
        Me.pbExpense.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbExpense.TabIndex = 673
        Me.pbExpense.TabStop = False
        '
        'lblExpDet
        '
        Me.lblExpDet.AutoSize = True
        Me.lblExpDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblExpDet.Location = New System.Drawing.Point(146, 12)
        Me.lblExpDet.Name = "lblExpDet"
        Me.lblExpDet.Size = New System.Drawing.Size(107, 32)
        Me.lblExpDet.TabIndex = 671
        Me.lblExpDet.Text = "Details"
        '
        'lblex
        '
        Me.lblex.AutoSize = True
        Me.lblex.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblex.ForeColor = System.Drawing.Color.White
        Me.lblex.Location = New System.Drawing.Point(24, 12)
        Me.lblex.Name = "lblex"
        Me.lblex.Size = New System.Drawing.Size(128, 32)
        Me.lblex.TabIndex = 664
        Me.lblex.Text = "Expense"
        '
        'lblexp
        '
        Me.lblexp.AutoSize = True
        Me.lblexp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexp.Location = New System.Drawing.Point(386, 118)
        Me.lblexp.Name = "lblexp"
        Me.lblexp.Size = New System.Drawing.Size(236, 32)
        Me.lblexp.TabIndex = 24
        Me.lblexp.Text = "Please enter/select Expense Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each Expen" & _
            "se in new line"
        '
        'btnAddItemAllExp
        '
        Me.btnAddItemAllExp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddItemAllExp.Location = New System.Drawing.Point(313, 247)
        Me.btnAddItemAllExp.Name = "btnAddItemAllExp"
        Me.btnAddItemAllExp.Size = New System.Drawing.Size(46, 30)
        Me.btnAddItemAllExp.TabIndex = 23
        Me.btnAddItemAllExp.Text = ">>"
        Me.btnAddItemAllExp.UseVisualStyleBackColor = True
        '
        'btnItemAddExp
        '
        Me.btnItemAddExp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemAddExp.Location = New System.Drawing.Point(313, 211)
        Me.btnItemAddExp.Name = "btnItemAddExp"
        Me.btnItemAddExp.Size = New System.Drawing.Size(46, 30)
        Me.btnItemAddExp.TabIndex = 22
        Me.btnItemAddExp.Text = ">"
        Me.btnItemAddExp.UseVisualStyleBackColor = True
        '
        'btnCloseExpenseType
        '
        Me.btnCloseExpenseType.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseExpenseType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseExpenseType.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseExpenseType.FlatAppearance.BorderSize = 0
        Me.btnCloseExpenseType.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseExpenseType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseExpenseType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseExpenseType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseExpenseType.Location = New System.Drawing.Point(-5, 520)
        Me.btnCloseExpenseType.Name = "btnCloseExpenseType"
        Me.btnCloseExpenseType.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseExpenseType.TabIndex = 20
        Me.btnCloseExpenseType.Text = "Skip"
        Me.btnCloseExpenseType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseExpenseType, "Skip Wizard")
        Me.btnCloseExpenseType.UseVisualStyleBackColor = True
        '
        'btnpreTask
        '
        Me.btnpreTask.BackColor = System.Drawing.Color.Transparent
        Me.btnpreTask.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnpreTask.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnpreTask.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnpreTask.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnpreTask.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnpreTask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpreTask.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpreTask.Location = New System.Drawing.Point(444, 520)
        Me.btnpreTask.Name = "btnpreTask"
        Me.btnpreTask.Size = New System.Drawing.Size(151, 30)
        Me.btnpreTask.TabIndex = 19
        Me.btnpreTask.Text = "Previous"
        Me.btnpreTask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnpreTask, "Previous")
        Me.btnpreTask.UseVisualStyleBackColor = False
        '
        'lstExpenseType
        '
        Me.lstExpenseType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExpenseType.FormattingEnabled = True
        Me.lstExpenseType.ItemHeight = 16
        Me.lstExpenseType.Items.AddRange(New Object() {"Hotel", "Air Ticket", "Train Ticket"})
        Me.lstExpenseType.Location = New System.Drawing.Point(32, 161)
        Me.lstExpenseType.Name = "lstExpenseType"
        Me.lstExpenseType.ScrollAlwaysVisible = True
        Me.lstExpenseType.Size = New System.Drawing.Size(255, 196)
        Me.lstExpenseType.TabIndex = 16
        '
        'txtExpenseType
        '
        Me.txtExpenseType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpenseType.Location = New System.Drawing.Point(389, 161)
        Me.txtExpenseType.Multiline = True
        Me.txtExpenseType.Name = "txtExpenseType"
        Me.txtExpenseType.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExpenseType.Size = New System.Drawing.Size(255, 196)
        Me.txtExpenseType.TabIndex = 15
        Me.txtExpenseType.Text = "Meal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Taxi"
        '
        'tpWeeklyOff
        '
        Me.tpWeeklyOff.BackColor = System.Drawing.Color.White
        Me.tpWeeklyOff.Controls.Add(Me.btnNxtLeave)
        Me.tpWeeklyOff.Controls.Add(Me.lblSwo)
        Me.tpWeeklyOff.Controls.Add(Me.ufteWeekOff)
        Me.tpWeeklyOff.Controls.Add(Me.ugbWO)
        Me.tpWeeklyOff.Controls.Add(Me.btnCloseWO)
        Me.tpWeeklyOff.Controls.Add(Me.dtpToDate)
        Me.tpWeeklyOff.Controls.Add(Me.lblTo)
        Me.tpWeeklyOff.Controls.Add(Me.dtpFromDate)
        Me.tpWeeklyOff.Controls.Add(Me.lblFromDate)
        Me.tpWeeklyOff.Controls.Add(Me.chkSaturday)
        Me.tpWeeklyOff.Controls.Add(Me.chkFriday)
        Me.tpWeeklyOff.Controls.Add(Me.chkThursday)
        Me.tpWeeklyOff.Controls.Add(Me.chkWednesday)
        Me.tpWeeklyOff.Controls.Add(Me.chkTuesday)
        Me.tpWeeklyOff.Controls.Add(Me.chkMonday)
        Me.tpWeeklyOff.Controls.Add(Me.chkSunday)
        Me.tpWeeklyOff.Controls.Add(Me.btnPreExpense)
        Me.tpWeeklyOff.Location = New System.Drawing.Point(4, 22)
        Me.tpWeeklyOff.Name = "tpWeeklyOff"
        Me.tpWeeklyOff.Size = New System.Drawing.Size(856, 486)
        Me.tpWeeklyOff.TabIndex = 6
        Me.tpWeeklyOff.Text = "Weekly Off"
        '
        'btnNxtLeave
        '
        Me.btnNxtLeave.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtLeave.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtLeave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtLeave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtLeave.FlatAppearance.BorderSize = 0
        Me.btnNxtLeave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtLeave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtLeave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtLeave.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtLeave.Name = "btnNxtLeave"
        Me.btnNxtLeave.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtLeave.TabIndex = 674
        Me.btnNxtLeave.Text = "Next"
        Me.btnNxtLeave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtLeave, "Next")
        Me.btnNxtLeave.UseVisualStyleBackColor = False
        '
        'lblSwo
        '
        Me.lblSwo.AutoSize = True
        Me.lblSwo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwo.Location = New System.Drawing.Point(28, 139)
        Me.lblSwo.Name = "lblSwo"
        Me.lblSwo.Size = New System.Drawing.Size(173, 16)
        Me.lblSwo.TabIndex = 672
        Me.lblSwo.Text = "Please select weekly off "
        '
        'ufteWeekOff
        '
        Appearance5.BackColor = System.Drawing.Color.Ivory
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.ItalicAsString = "False"
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.FontData.SizeInPoints = 8.25!
        Appearance5.FontData.StrikeoutAsString = "False"
        Appearance5.FontData.UnderlineAsString = "False"
        Me.ufteWeekOff.Appearance = Appearance5
        Me.ufteWeekOff.Location = New System.Drawing.Point(34, 382)
        Me.ufteWeekOff.Name = "ufteWeekOff"
        Me.ufteWeekOff.ReadOnly = True
        Me.ufteWeekOff.Size = New System.Drawing.Size(624, 99)
        Me.ufteWeekOff.TabIndex = 671
        Me.ufteWeekOff.Value = resources.GetString("ufteWeekOff.Value")
        '
        'ugbWO
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbWO.Appearance = Appearance2
        Me.ugbWO.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbWO.Controls.Add(Me.PictureBox2)
        Me.ugbWO.Controls.Add(Me.lblOff)
        Me.ugbWO.Controls.Add(Me.lblWee)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbWO.HeaderAppearance = Appearance3
        Me.ugbWO.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbWO.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbWO.Location = New System.Drawing.Point(1, 18)
        Me.ugbWO.Name = "ugbWO"
        Me.ugbWO.Size = New System.Drawing.Size(696, 58)
        Me.ugbWO.TabIndex = 670
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = Global.TimeTracker.My.Resources.Resources.weekly_off_wizard
        Me.PictureBox2.Location = New System.Drawing.Point(607, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(44, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 674
        Me.PictureBox2.TabStop = False
        '
        'lblOff
        '
        Me.lblOff.AutoSize = True
        Me.lblOff.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOff.Location = New System.Drawing.Point(132, 9)
        Me.lblOff.Name = "lblOff"
        Me.lblOff.Size = New System.Drawing.Size(56, 32)
        Me.lblOff.TabIndex = 667
        Me.lblOff.Text = "Off"
        '
        'lblWee
        '
        Me.lblWee.AutoSize = True
        Me.lblWee.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWee.ForeColor = System.Drawing.Color.White
        Me.lblWee.Location = New System.Drawing.Point(24, 9)
        Me.lblWee.Name = "lblWee"
        Me.lblWee.Size = New System.Drawing.Size(113, 32)
        Me.lblWee.TabIndex = 664
        Me.lblWee.Text = "Weekly"
        '
        'btnCloseWO
        '
        Me.btnCloseWO.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseWO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseWO.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseWO.FlatAppearance.BorderSize = 0
        Me.btnCloseWO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseWO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseWO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseWO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseWO.Location = New System.Drawing.Point(-5, 520)
        Me.btnCloseWO.Name = "btnCloseWO"
        Me.btnCloseWO.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseWO.TabIndex = 25
        Me.btnCloseWO.Text = "Skip"
        Me.btnCloseWO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseWO, "Skip Wizard")
        Me.btnCloseWO.UseVisualStyleBackColor = True
        '
        'dtpToDate
        '
        Me.dtpToDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(269, 105)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(110, 23)
        Me.dtpToDate.TabIndex = 22
        Me.dtpToDate.Value = New Date(2011, 12, 31, 0, 0, 0, 0)
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(235, 109)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(25, 16)
        Me.lblTo.TabIndex = 21
        Me.lblTo.Text = "To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(117, 105)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(112, 23)
        Me.dtpFromDate.TabIndex = 20
        Me.dtpFromDate.Value = New Date(2011, 1, 1, 0, 0, 0, 0)
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.Location = New System.Drawing.Point(28, 109)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(76, 16)
        Me.lblFromDate.TabIndex = 19
        Me.lblFromDate.Text = "From Date"
        '
        'chkSaturday
        '
        Me.chkSaturday.AutoSize = True
        Me.chkSaturday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaturday.Location = New System.Drawing.Point(31, 304)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(87, 20)
        Me.chkSaturday.TabIndex = 6
        Me.chkSaturday.Text = "Saturday"
        Me.chkSaturday.UseVisualStyleBackColor = True
        '
        'chkFriday
        '
        Me.chkFriday.AutoSize = True
        Me.chkFriday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFriday.Location = New System.Drawing.Point(31, 280)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(67, 20)
        Me.chkFriday.TabIndex = 5
        Me.chkFriday.Text = "Friday"
        Me.chkFriday.UseVisualStyleBackColor = True
        '
        'chkThursday
        '
        Me.chkThursday.AutoSize = True
        Me.chkThursday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThursday.Location = New System.Drawing.Point(31, 256)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(88, 20)
        Me.chkThursday.TabIndex = 4
        Me.chkThursday.Text = "Thursday"
        Me.chkThursday.UseVisualStyleBackColor = True
        '
        'chkWednesday
        '
        Me.chkWednesday.AutoSize = True
        Me.chkWednesday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWednesday.Location = New System.Drawing.Point(31, 232)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(103, 20)
        Me.chkWednesday.TabIndex = 3
        Me.chkWednesday.Text = "Wednesday"
        Me.chkWednesday.UseVisualStyleBackColor = True
        '
        'chkTuesday
        '
        Me.chkTuesday.AutoSize = True
        Me.chkTuesday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTuesday.Location = New System.Drawing.Point(31, 208)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(83, 20)
        Me.chkTuesday.TabIndex = 2
        Me.chkTuesday.Text = "Tuesday"
        Me.chkTuesday.UseVisualStyleBackColor = True
        '
        'chkMonday
        '
        Me.chkMonday.AutoSize = True
        Me.chkMonday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonday.Location = New System.Drawing.Point(31, 184)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(78, 20)
        Me.chkMonday.TabIndex = 1
        Me.chkMonday.Text = "Monday"
        Me.chkMonday.UseVisualStyleBackColor = True
        '
        'chkSunday
        '
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunday.Location = New System.Drawing.Point(31, 160)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(76, 20)
        Me.chkSunday.TabIndex = 0
        Me.chkSunday.Text = "Sunday"
        Me.chkSunday.UseVisualStyleBackColor = True
        '
        'btnPreExpense
        '
        Me.btnPreExpense.BackColor = System.Drawing.Color.Transparent
        Me.btnPreExpense.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreExpense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreExpense.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreExpense.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreExpense.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreExpense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreExpense.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreExpense.Location = New System.Drawing.Point(444, 520)
        Me.btnPreExpense.Name = "btnPreExpense"
        Me.btnPreExpense.Size = New System.Drawing.Size(151, 30)
        Me.btnPreExpense.TabIndex = 24
        Me.btnPreExpense.Text = "Previous"
        Me.btnPreExpense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreExpense, "Previous")
        Me.btnPreExpense.UseVisualStyleBackColor = False
        '
        'tpLeave
        '
        Me.tpLeave.BackColor = System.Drawing.Color.White
        Me.tpLeave.Controls.Add(Me.dtpEffectiveDate)
        Me.tpLeave.Controls.Add(Me.lblEffectiveDate)
        Me.tpLeave.Controls.Add(Me.btnNxtOT)
        Me.tpLeave.Controls.Add(Me.ufteLv)
        Me.tpLeave.Controls.Add(Me.ugbLeave)
        Me.tpLeave.Controls.Add(Me.lbllv)
        Me.tpLeave.Controls.Add(Me.txtLeave)
        Me.tpLeave.Controls.Add(Me.btnLvClose)
        Me.tpLeave.Controls.Add(Me.btnPreWO)
        Me.tpLeave.Location = New System.Drawing.Point(4, 22)
        Me.tpLeave.Name = "tpLeave"
        Me.tpLeave.Size = New System.Drawing.Size(856, 486)
        Me.tpLeave.TabIndex = 7
        Me.tpLeave.Text = "Leave"
        '
        'dtpEffectiveDate
        '
        Me.dtpEffectiveDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEffectiveDate.Location = New System.Drawing.Point(140, 172)
        Me.dtpEffectiveDate.Name = "dtpEffectiveDate"
        Me.dtpEffectiveDate.Size = New System.Drawing.Size(112, 23)
        Me.dtpEffectiveDate.TabIndex = 678
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.AutoSize = True
        Me.lblEffectiveDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffectiveDate.Location = New System.Drawing.Point(31, 175)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(103, 16)
        Me.lblEffectiveDate.TabIndex = 676
        Me.lblEffectiveDate.Text = "Effective Date"
        '
        'btnNxtOT
        '
        Me.btnNxtOT.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtOT.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtOT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtOT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtOT.FlatAppearance.BorderSize = 0
        Me.btnNxtOT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtOT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtOT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtOT.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtOT.Name = "btnNxtOT"
        Me.btnNxtOT.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtOT.TabIndex = 675
        Me.btnNxtOT.Text = "Next"
        Me.btnNxtOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtOT, "Next")
        Me.btnNxtOT.UseVisualStyleBackColor = False
        '
        'ufteLv
        '
        Appearance6.BackColor = System.Drawing.Color.Ivory
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.ItalicAsString = "False"
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.FontData.SizeInPoints = 8.25!
        Appearance6.FontData.StrikeoutAsString = "False"
        Appearance6.FontData.UnderlineAsString = "False"
        Me.ufteLv.Appearance = Appearance6
        Me.ufteLv.Location = New System.Drawing.Point(34, 382)
        Me.ufteLv.Name = "ufteLv"
        Me.ufteLv.ReadOnly = True
        Me.ufteLv.Size = New System.Drawing.Size(624, 99)
        Me.ufteLv.TabIndex = 672
        Me.ufteLv.Value = resources.GetString("ufteLv.Value")
        '
        'ugbLeave
        '
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbLeave.Appearance = Appearance21
        Me.ugbLeave.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbLeave.Controls.Add(Me.pbLeave)
        Me.ugbLeave.Controls.Add(Me.lblLvDetails)
        Me.ugbLeave.Controls.Add(Me.lbllvTt)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbLeave.HeaderAppearance = Appearance22
        Me.ugbLeave.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbLeave.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbLeave.Location = New System.Drawing.Point(1, 18)
        Me.ugbLeave.Name = "ugbLeave"
        Me.ugbLeave.Size = New System.Drawing.Size(696, 58)
        Me.ugbLeave.TabIndex = 671
        '
        'pbLeave
        '
        Me.pbLeave.BackColor = System.Drawing.Color.Transparent
        Me.pbLeave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbLeave.Image = Global.TimeTracker.My.Resources.Resources.holiday_wizard
        Me.pbLeave.Location = New System.Drawing.Point(607, 0)
        Me.pbLeave.Name = "pbLeave"
        Me.pbLeave.Size = New System.Drawing.Size(47, 50)
        Me.pbLeave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbLeave.TabIndex = 674
        Me.pbLeave.TabStop = False
        '
        'lblLvDetails
        '
        Me.lblLvDetails.AutoSize = True
        Me.lblLvDetails.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLvDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLvDetails.Location = New System.Drawing.Point(115, 9)
        Me.lblLvDetails.Name = "lblLvDetails"
        Me.lblLvDetails.Size = New System.Drawing.Size(107, 32)
        Me.lblLvDetails.TabIndex = 671
        Me.lblLvDetails.Text = "Details"
        '
        'lbllvTt
        '
        Me.lbllvTt.AutoSize = True
        Me.lbllvTt.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllvTt.ForeColor = System.Drawing.Color.White
        Me.lbllvTt.Location = New System.Drawing.Point(29, 9)
        Me.lbllvTt.Name = "lbllvTt"
        Me.lbllvTt.Size = New System.Drawing.Size(94, 32)
        Me.lbllvTt.TabIndex = 664
        Me.lbllvTt.Text = "Leave"
        '
        'lbllv
        '
        Me.lbllv.AutoSize = True
        Me.lbllv.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllv.Location = New System.Drawing.Point(33, 111)
        Me.lbllv.Name = "lbllv"
        Me.lbllv.Size = New System.Drawing.Size(261, 48)
        Me.lbllv.TabIndex = 31
        Me.lbllv.Text = "Please enter Leave Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each Leave Type " & _
            " in new line" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Format <Leave name> , <No of Days>"
        '
        'txtLeave
        '
        Me.txtLeave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeave.Location = New System.Drawing.Point(36, 204)
        Me.txtLeave.Multiline = True
        Me.txtLeave.Name = "txtLeave"
        Me.txtLeave.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLeave.Size = New System.Drawing.Size(255, 144)
        Me.txtLeave.TabIndex = 29
        Me.txtLeave.Text = "Sick Leave,10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Privilege Leave,20" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Casual Le" & _
            "ave,30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Compensatory Off,10"
        '
        'btnLvClose
        '
        Me.btnLvClose.BackColor = System.Drawing.Color.Transparent
        Me.btnLvClose.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnLvClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLvClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnLvClose.FlatAppearance.BorderSize = 0
        Me.btnLvClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLvClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLvClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLvClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLvClose.Location = New System.Drawing.Point(-5, 520)
        Me.btnLvClose.Name = "btnLvClose"
        Me.btnLvClose.Size = New System.Drawing.Size(102, 30)
        Me.btnLvClose.TabIndex = 28
        Me.btnLvClose.Text = "Skip"
        Me.btnLvClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnLvClose, "Skip Wizard")
        Me.btnLvClose.UseVisualStyleBackColor = False
        '
        'btnPreWO
        '
        Me.btnPreWO.BackColor = System.Drawing.Color.Transparent
        Me.btnPreWO.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreWO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreWO.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreWO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreWO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreWO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreWO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreWO.Location = New System.Drawing.Point(444, 520)
        Me.btnPreWO.Name = "btnPreWO"
        Me.btnPreWO.Size = New System.Drawing.Size(151, 30)
        Me.btnPreWO.TabIndex = 27
        Me.btnPreWO.Text = "Previous"
        Me.btnPreWO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreWO, "Previous")
        Me.btnPreWO.UseVisualStyleBackColor = False
        '
        'tpOT
        '
        Me.tpOT.BackColor = System.Drawing.Color.White
        Me.tpOT.Controls.Add(Me.btnNextBD)
        Me.tpOT.Controls.Add(Me.ufteOT)
        Me.tpOT.Controls.Add(Me.ugbOT)
        Me.tpOT.Controls.Add(Me.lblOtReason)
        Me.tpOT.Controls.Add(Me.txtOTHours)
        Me.tpOT.Controls.Add(Me.btnCloseOT)
        Me.tpOT.Controls.Add(Me.txtOTReason)
        Me.tpOT.Controls.Add(Me.rbCOT)
        Me.tpOT.Controls.Add(Me.rbNNCOT)
        Me.tpOT.Controls.Add(Me.btnPreLeave)
        Me.tpOT.Location = New System.Drawing.Point(4, 22)
        Me.tpOT.Name = "tpOT"
        Me.tpOT.Size = New System.Drawing.Size(856, 486)
        Me.tpOT.TabIndex = 8
        Me.tpOT.Text = "OT"
        '
        'btnNextBD
        '
        Me.btnNextBD.BackColor = System.Drawing.Color.Transparent
        Me.btnNextBD.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNextBD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNextBD.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNextBD.FlatAppearance.BorderSize = 0
        Me.btnNextBD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNextBD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNextBD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextBD.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextBD.Location = New System.Drawing.Point(601, 520)
        Me.btnNextBD.Name = "btnNextBD"
        Me.btnNextBD.Size = New System.Drawing.Size(97, 30)
        Me.btnNextBD.TabIndex = 676
        Me.btnNextBD.Text = "Next"
        Me.btnNextBD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNextBD, "Next")
        Me.btnNextBD.UseVisualStyleBackColor = False
        '
        'ufteOT
        '
        Appearance20.BackColor = System.Drawing.Color.Ivory
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.FontData.ItalicAsString = "False"
        Appearance20.FontData.Name = "Tahoma"
        Appearance20.FontData.SizeInPoints = 8.25!
        Appearance20.FontData.StrikeoutAsString = "False"
        Appearance20.FontData.UnderlineAsString = "False"
        Me.ufteOT.Appearance = Appearance20
        Me.ufteOT.Location = New System.Drawing.Point(34, 382)
        Me.ufteOT.Name = "ufteOT"
        Me.ufteOT.ReadOnly = True
        Me.ufteOT.Size = New System.Drawing.Size(624, 99)
        Me.ufteOT.TabIndex = 673
        Me.ufteOT.Value = resources.GetString("ufteOT.Value")
        '
        'ugbOT
        '
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbOT.Appearance = Appearance23
        Me.ugbOT.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbOT.Controls.Add(Me.pbOT)
        Me.ugbOT.Controls.Add(Me.lblOTOr)
        Me.ugbOT.Controls.Add(Me.lblHot)
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbOT.HeaderAppearance = Appearance24
        Me.ugbOT.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbOT.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbOT.Location = New System.Drawing.Point(1, 18)
        Me.ugbOT.Name = "ugbOT"
        Me.ugbOT.Size = New System.Drawing.Size(696, 58)
        Me.ugbOT.TabIndex = 672
        '
        'pbOT
        '
        Me.pbOT.BackColor = System.Drawing.Color.Transparent
        Me.pbOT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbOT.Image = Global.TimeTracker.My.Resources.Resources.over_time_wizard
        Me.pbOT.Location = New System.Drawing.Point(607, 0)
        Me.pbOT.Name = "pbOT"
        Me.pbOT.Size = New System.Drawing.Size(57, 50)
        Me.pbOT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbOT.TabIndex = 674
        Me.pbOT.TabStop = False
        '
        'lblOTOr
        '
        Me.lblOTOr.AutoSize = True
        Me.lblOTOr.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOTOr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOTOr.Location = New System.Drawing.Point(160, 12)
        Me.lblOTOr.Name = "lblOTOr"
        Me.lblOTOr.Size = New System.Drawing.Size(107, 32)
        Me.lblOTOr.TabIndex = 671
        Me.lblOTOr.Text = "Details"
        '
        'lblHot
        '
        Me.lblHot.AutoSize = True
        Me.lblHot.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHot.ForeColor = System.Drawing.Color.White
        Me.lblHot.Location = New System.Drawing.Point(24, 12)
        Me.lblHot.Name = "lblHot"
        Me.lblHot.Size = New System.Drawing.Size(140, 32)
        Me.lblHot.TabIndex = 664
        Me.lblHot.Text = "Overtime"
        '
        'lblOtReason
        '
        Me.lblOtReason.AutoSize = True
        Me.lblOtReason.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtReason.Location = New System.Drawing.Point(27, 154)
        Me.lblOtReason.Name = "lblOtReason"
        Me.lblOtReason.Size = New System.Drawing.Size(127, 16)
        Me.lblOtReason.TabIndex = 20
        Me.lblOtReason.Text = "Over Time Reason"
        '
        'txtOTHours
        '
        Me.txtOTHours.Enabled = False
        Me.txtOTHours.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOTHours.Location = New System.Drawing.Point(248, 123)
        Me.txtOTHours.MaxLength = 2
        Me.txtOTHours.Name = "txtOTHours"
        Me.txtOTHours.Size = New System.Drawing.Size(84, 23)
        Me.txtOTHours.TabIndex = 19
        Me.txtOTHours.Text = "8"
        '
        'btnCloseOT
        '
        Me.btnCloseOT.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseOT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseOT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseOT.FlatAppearance.BorderSize = 0
        Me.btnCloseOT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseOT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseOT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseOT.Location = New System.Drawing.Point(-5, 520)
        Me.btnCloseOT.Name = "btnCloseOT"
        Me.btnCloseOT.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseOT.TabIndex = 18
        Me.btnCloseOT.Text = "Skip"
        Me.btnCloseOT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseOT, "Skip Wizard")
        Me.btnCloseOT.UseVisualStyleBackColor = True
        '
        'txtOTReason
        '
        Me.txtOTReason.Enabled = False
        Me.txtOTReason.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOTReason.Location = New System.Drawing.Point(28, 176)
        Me.txtOTReason.Multiline = True
        Me.txtOTReason.Name = "txtOTReason"
        Me.txtOTReason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOTReason.Size = New System.Drawing.Size(255, 144)
        Me.txtOTReason.TabIndex = 14
        Me.txtOTReason.Text = "Behind schedule" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Helping friend" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Month e" & _
            "nd dead line"
        '
        'rbCOT
        '
        Me.rbCOT.AutoSize = True
        Me.rbCOT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCOT.Location = New System.Drawing.Point(28, 124)
        Me.rbCOT.Name = "rbCOT"
        Me.rbCOT.Size = New System.Drawing.Size(212, 20)
        Me.rbCOT.TabIndex = 13
        Me.rbCOT.Text = "Capture Over Time after hrs"
        Me.rbCOT.UseVisualStyleBackColor = True
        '
        'rbNNCOT
        '
        Me.rbNNCOT.AutoSize = True
        Me.rbNNCOT.Checked = True
        Me.rbNNCOT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNNCOT.Location = New System.Drawing.Point(28, 101)
        Me.rbNNCOT.Name = "rbNNCOT"
        Me.rbNNCOT.Size = New System.Drawing.Size(349, 20)
        Me.rbNNCOT.TabIndex = 12
        Me.rbNNCOT.TabStop = True
        Me.rbNNCOT.Text = "Need not capture Over Time (Base line = 24 hrs)"
        Me.rbNNCOT.UseVisualStyleBackColor = True
        '
        'btnPreLeave
        '
        Me.btnPreLeave.BackColor = System.Drawing.Color.Transparent
        Me.btnPreLeave.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreLeave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreLeave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreLeave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreLeave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreLeave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreLeave.Location = New System.Drawing.Point(444, 520)
        Me.btnPreLeave.Name = "btnPreLeave"
        Me.btnPreLeave.Size = New System.Drawing.Size(151, 30)
        Me.btnPreLeave.TabIndex = 17
        Me.btnPreLeave.Text = "Previous"
        Me.btnPreLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreLeave, "Previous")
        Me.btnPreLeave.UseVisualStyleBackColor = False
        '
        'tpBDEntry
        '
        Me.tpBDEntry.BackColor = System.Drawing.Color.White
        Me.tpBDEntry.Controls.Add(Me.btnNxtTU)
        Me.tpBDEntry.Controls.Add(Me.ufteBDE)
        Me.tpBDEntry.Controls.Add(Me.ugbBDE)
        Me.tpBDEntry.Controls.Add(Me.txtBDEntry)
        Me.tpBDEntry.Controls.Add(Me.btnCloseBDE)
        Me.tpBDEntry.Controls.Add(Me.lblAllowBDE)
        Me.tpBDEntry.Controls.Add(Me.rbAllow)
        Me.tpBDEntry.Controls.Add(Me.rbDNAllow)
        Me.tpBDEntry.Controls.Add(Me.btnPreOT)
        Me.tpBDEntry.Location = New System.Drawing.Point(4, 22)
        Me.tpBDEntry.Name = "tpBDEntry"
        Me.tpBDEntry.Size = New System.Drawing.Size(856, 486)
        Me.tpBDEntry.TabIndex = 9
        Me.tpBDEntry.Text = "Back Dated Entry"
        '
        'btnNxtTU
        '
        Me.btnNxtTU.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtTU.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtTU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtTU.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtTU.FlatAppearance.BorderSize = 0
        Me.btnNxtTU.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtTU.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtTU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtTU.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtTU.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtTU.Name = "btnNxtTU"
        Me.btnNxtTU.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtTU.TabIndex = 677
        Me.btnNxtTU.Text = "Next"
        Me.btnNxtTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtTU, "Next")
        Me.btnNxtTU.UseVisualStyleBackColor = False
        '
        'ufteBDE
        '
        Appearance25.BackColor = System.Drawing.Color.Ivory
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.ItalicAsString = "False"
        Appearance25.FontData.Name = "Tahoma"
        Appearance25.FontData.SizeInPoints = 8.25!
        Appearance25.FontData.StrikeoutAsString = "False"
        Appearance25.FontData.UnderlineAsString = "False"
        Me.ufteBDE.Appearance = Appearance25
        Me.ufteBDE.Location = New System.Drawing.Point(34, 382)
        Me.ufteBDE.Name = "ufteBDE"
        Me.ufteBDE.ReadOnly = True
        Me.ufteBDE.Size = New System.Drawing.Size(624, 99)
        Me.ufteBDE.TabIndex = 674
        Me.ufteBDE.Value = resources.GetString("ufteBDE.Value")
        '
        'ugbBDE
        '
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbBDE.Appearance = Appearance26
        Me.ugbBDE.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbBDE.Controls.Add(Me.pbBDE)
        Me.ugbBDE.Controls.Add(Me.lblde)
        Me.ugbBDE.Controls.Add(Me.lblbk)
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbBDE.HeaderAppearance = Appearance27
        Me.ugbBDE.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbBDE.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbBDE.Location = New System.Drawing.Point(1, 18)
        Me.ugbBDE.Name = "ugbBDE"
        Me.ugbBDE.Size = New System.Drawing.Size(696, 58)
        Me.ugbBDE.TabIndex = 672
        '
        'pbBDE
        '
        Me.pbBDE.BackColor = System.Drawing.Color.Transparent
        Me.pbBDE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbBDE.Image = Global.TimeTracker.My.Resources.Resources.back_date_wizard
        Me.pbBDE.Location = New System.Drawing.Point(607, 0)
        Me.pbBDE.Name = "pbBDE"
        Me.pbBDE.Size = New System.Drawing.Size(67, 50)
        Me.pbBDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbBDE.TabIndex = 674
        Me.pbBDE.TabStop = False
        '
        'lblde
        '
        Me.lblde.AutoSize = True
        Me.lblde.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblde.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblde.Location = New System.Drawing.Point(177, 12)
        Me.lblde.Name = "lblde"
        Me.lblde.Size = New System.Drawing.Size(88, 32)
        Me.lblde.TabIndex = 667
        Me.lblde.Text = "Entry"
        '
        'lblbk
        '
        Me.lblbk.AutoSize = True
        Me.lblbk.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbk.ForeColor = System.Drawing.Color.White
        Me.lblbk.Location = New System.Drawing.Point(24, 12)
        Me.lblbk.Name = "lblbk"
        Me.lblbk.Size = New System.Drawing.Size(157, 32)
        Me.lblbk.TabIndex = 664
        Me.lblbk.Text = "Backdated"
        '
        'txtBDEntry
        '
        Me.txtBDEntry.Enabled = False
        Me.txtBDEntry.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBDEntry.Location = New System.Drawing.Point(170, 153)
        Me.txtBDEntry.MaxLength = 3
        Me.txtBDEntry.Name = "txtBDEntry"
        Me.txtBDEntry.Size = New System.Drawing.Size(56, 23)
        Me.txtBDEntry.TabIndex = 26
        Me.txtBDEntry.Text = "1"
        '
        'btnCloseBDE
        '
        Me.btnCloseBDE.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseBDE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseBDE.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseBDE.FlatAppearance.BorderSize = 0
        Me.btnCloseBDE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseBDE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseBDE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseBDE.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseBDE.Location = New System.Drawing.Point(-5, 520)
        Me.btnCloseBDE.Name = "btnCloseBDE"
        Me.btnCloseBDE.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseBDE.TabIndex = 25
        Me.btnCloseBDE.Text = "Skip"
        Me.btnCloseBDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseBDE, "Skip Wizard")
        Me.btnCloseBDE.UseVisualStyleBackColor = True
        '
        'lblAllowBDE
        '
        Me.lblAllowBDE.AutoSize = True
        Me.lblAllowBDE.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllowBDE.Location = New System.Drawing.Point(28, 101)
        Me.lblAllowBDE.Name = "lblAllowBDE"
        Me.lblAllowBDE.Size = New System.Drawing.Size(261, 16)
        Me.lblAllowBDE.TabIndex = 22
        Me.lblAllowBDE.Text = "Allow Back Dated Entry For Timesheet"
        '
        'rbAllow
        '
        Me.rbAllow.AutoSize = True
        Me.rbAllow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAllow.Location = New System.Drawing.Point(33, 153)
        Me.rbAllow.Name = "rbAllow"
        Me.rbAllow.Size = New System.Drawing.Size(131, 20)
        Me.rbAllow.TabIndex = 21
        Me.rbAllow.Text = "Allow for day(s)"
        Me.rbAllow.UseVisualStyleBackColor = True
        '
        'rbDNAllow
        '
        Me.rbDNAllow.AutoSize = True
        Me.rbDNAllow.Checked = True
        Me.rbDNAllow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDNAllow.Location = New System.Drawing.Point(33, 130)
        Me.rbDNAllow.Name = "rbDNAllow"
        Me.rbDNAllow.Size = New System.Drawing.Size(109, 20)
        Me.rbDNAllow.TabIndex = 20
        Me.rbDNAllow.TabStop = True
        Me.rbDNAllow.Text = "Do not Allow"
        Me.rbDNAllow.UseVisualStyleBackColor = True
        '
        'btnPreOT
        '
        Me.btnPreOT.BackColor = System.Drawing.Color.Transparent
        Me.btnPreOT.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreOT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreOT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreOT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreOT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreOT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreOT.Location = New System.Drawing.Point(444, 520)
        Me.btnPreOT.Name = "btnPreOT"
        Me.btnPreOT.Size = New System.Drawing.Size(151, 30)
        Me.btnPreOT.TabIndex = 24
        Me.btnPreOT.Text = "Previous"
        Me.btnPreOT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreOT, "Previous")
        Me.btnPreOT.UseVisualStyleBackColor = False
        '
        'tpDMS
        '
        Me.tpDMS.BackColor = System.Drawing.Color.White
        Me.tpDMS.Controls.Add(Me.UltraFormattedTextEditor1)
        Me.tpDMS.Controls.Add(Me.btnNxtTnk)
        Me.tpDMS.Controls.Add(Me.btnDMSSkip)
        Me.tpDMS.Controls.Add(Me.btnPrevBDE)
        Me.tpDMS.Controls.Add(Me.btnDMS)
        Me.tpDMS.Controls.Add(Me.txtDMSPath)
        Me.tpDMS.Controls.Add(Me.lblDmspath)
        Me.tpDMS.Controls.Add(Me.ugbDMS)
        Me.tpDMS.Location = New System.Drawing.Point(4, 22)
        Me.tpDMS.Name = "tpDMS"
        Me.tpDMS.Size = New System.Drawing.Size(856, 486)
        Me.tpDMS.TabIndex = 11
        Me.tpDMS.Text = "DMS"
        '
        'UltraFormattedTextEditor1
        '
        Appearance28.BackColor = System.Drawing.Color.Ivory
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.FontData.ItalicAsString = "False"
        Appearance28.FontData.Name = "Tahoma"
        Appearance28.FontData.SizeInPoints = 8.25!
        Appearance28.FontData.StrikeoutAsString = "False"
        Appearance28.FontData.UnderlineAsString = "False"
        Me.UltraFormattedTextEditor1.Appearance = Appearance28
        Me.UltraFormattedTextEditor1.Location = New System.Drawing.Point(34, 382)
        Me.UltraFormattedTextEditor1.Name = "UltraFormattedTextEditor1"
        Me.UltraFormattedTextEditor1.ReadOnly = True
        Me.UltraFormattedTextEditor1.Size = New System.Drawing.Size(624, 99)
        Me.UltraFormattedTextEditor1.TabIndex = 681
        Me.UltraFormattedTextEditor1.Value = resources.GetString("UltraFormattedTextEditor1.Value")
        '
        'btnNxtTnk
        '
        Me.btnNxtTnk.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtTnk.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtTnk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtTnk.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtTnk.FlatAppearance.BorderSize = 0
        Me.btnNxtTnk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtTnk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtTnk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtTnk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtTnk.Location = New System.Drawing.Point(601, 520)
        Me.btnNxtTnk.Name = "btnNxtTnk"
        Me.btnNxtTnk.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtTnk.TabIndex = 680
        Me.btnNxtTnk.Text = "Next"
        Me.btnNxtTnk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtTnk, "Next")
        Me.btnNxtTnk.UseVisualStyleBackColor = False
        '
        'btnDMSSkip
        '
        Me.btnDMSSkip.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnDMSSkip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDMSSkip.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDMSSkip.FlatAppearance.BorderSize = 0
        Me.btnDMSSkip.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDMSSkip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDMSSkip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDMSSkip.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMSSkip.Location = New System.Drawing.Point(-5, 520)
        Me.btnDMSSkip.Name = "btnDMSSkip"
        Me.btnDMSSkip.Size = New System.Drawing.Size(102, 30)
        Me.btnDMSSkip.TabIndex = 679
        Me.btnDMSSkip.Text = "Skip"
        Me.btnDMSSkip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnDMSSkip, "Skip Wizard")
        Me.btnDMSSkip.UseVisualStyleBackColor = True
        '
        'btnPrevBDE
        '
        Me.btnPrevBDE.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevBDE.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPrevBDE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevBDE.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevBDE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPrevBDE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPrevBDE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevBDE.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevBDE.Location = New System.Drawing.Point(444, 520)
        Me.btnPrevBDE.Name = "btnPrevBDE"
        Me.btnPrevBDE.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevBDE.TabIndex = 678
        Me.btnPrevBDE.Text = "Previous"
        Me.btnPrevBDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevBDE, "Previous")
        Me.btnPrevBDE.UseVisualStyleBackColor = False
        '
        'btnDMS
        '
        Me.btnDMS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMS.Location = New System.Drawing.Point(418, 125)
        Me.btnDMS.Name = "btnDMS"
        Me.btnDMS.Size = New System.Drawing.Size(34, 23)
        Me.btnDMS.TabIndex = 676
        Me.btnDMS.Text = "..."
        Me.btnDMS.UseVisualStyleBackColor = True
        '
        'txtDMSPath
        '
        Me.txtDMSPath.BackColor = System.Drawing.Color.White
        Me.txtDMSPath.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDMSPath.Location = New System.Drawing.Point(108, 125)
        Me.txtDMSPath.Name = "txtDMSPath"
        Me.txtDMSPath.ReadOnly = True
        Me.txtDMSPath.Size = New System.Drawing.Size(300, 23)
        Me.txtDMSPath.TabIndex = 675
        '
        'lblDmspath
        '
        Me.lblDmspath.AutoSize = True
        Me.lblDmspath.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDmspath.Location = New System.Drawing.Point(28, 128)
        Me.lblDmspath.Name = "lblDmspath"
        Me.lblDmspath.Size = New System.Drawing.Size(72, 16)
        Me.lblDmspath.TabIndex = 674
        Me.lblDmspath.Text = "DMS Path"
        '
        'ugbDMS
        '
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDMS.Appearance = Appearance29
        Me.ugbDMS.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDMS.Controls.Add(Me.pbDMS)
        Me.ugbDMS.Controls.Add(Me.lblSettings)
        Me.ugbDMS.Controls.Add(Me.lblDMS)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDMS.HeaderAppearance = Appearance30
        Me.ugbDMS.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDMS.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDMS.Location = New System.Drawing.Point(1, 18)
        Me.ugbDMS.Name = "ugbDMS"
        Me.ugbDMS.Size = New System.Drawing.Size(696, 58)
        Me.ugbDMS.TabIndex = 673
        '
        'pbDMS
        '
        Me.pbDMS.BackColor = System.Drawing.Color.Transparent
        Me.pbDMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbDMS.Image = Global.TimeTracker.My.Resources.Resources.DMS_Folder
        Me.pbDMS.Location = New System.Drawing.Point(607, 0)
        Me.pbDMS.Name = "pbDMS"
        Me.pbDMS.Size = New System.Drawing.Size(50, 50)
        Me.pbDMS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbDMS.TabIndex = 674
        Me.pbDMS.TabStop = False
        '
        'lblSettings
        '
        Me.lblSettings.AutoSize = True
        Me.lblSettings.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSettings.Location = New System.Drawing.Point(95, 12)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(112, 32)
        Me.lblSettings.TabIndex = 671
        Me.lblSettings.Text = "Setting"
        '
        'lblDMS
        '
        Me.lblDMS.AutoSize = True
        Me.lblDMS.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDMS.ForeColor = System.Drawing.Color.White
        Me.lblDMS.Location = New System.Drawing.Point(24, 12)
        Me.lblDMS.Name = "lblDMS"
        Me.lblDMS.Size = New System.Drawing.Size(77, 32)
        Me.lblDMS.TabIndex = 664
        Me.lblDMS.Text = "DMS"
        '
        'tpThankyou
        '
        Me.tpThankyou.BackColor = System.Drawing.Color.White
        Me.tpThankyou.BackgroundImage = Global.TimeTracker.My.Resources.Resources.wizard_finish
        Me.tpThankyou.Controls.Add(Me.btnCloseTnk)
        Me.tpThankyou.Controls.Add(Me.lblThankYou)
        Me.tpThankyou.Controls.Add(Me.btnPreBD)
        Me.tpThankyou.Location = New System.Drawing.Point(4, 22)
        Me.tpThankyou.Name = "tpThankyou"
        Me.tpThankyou.Size = New System.Drawing.Size(856, 486)
        Me.tpThankyou.TabIndex = 10
        Me.tpThankyou.Text = "Thank You"
        Me.tpThankyou.UseVisualStyleBackColor = True
        '
        'btnCloseTnk
        '
        Me.btnCloseTnk.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseTnk.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseTnk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseTnk.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseTnk.FlatAppearance.BorderSize = 0
        Me.btnCloseTnk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseTnk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseTnk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseTnk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseTnk.Location = New System.Drawing.Point(-5, 520)
        Me.btnCloseTnk.Name = "btnCloseTnk"
        Me.btnCloseTnk.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseTnk.TabIndex = 27
        Me.btnCloseTnk.Text = "Skip"
        Me.btnCloseTnk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseTnk, "Skip Wizard")
        Me.btnCloseTnk.UseVisualStyleBackColor = False
        '
        'lblThankYou
        '
        Me.lblThankYou.BackColor = System.Drawing.Color.Transparent
        Me.lblThankYou.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThankYou.Location = New System.Drawing.Point(54, 279)
        Me.lblThankYou.Name = "lblThankYou"
        Me.lblThankYou.Size = New System.Drawing.Size(394, 176)
        Me.lblThankYou.TabIndex = 23
        Me.lblThankYou.Text = resources.GetString("lblThankYou.Text")
        '
        'btnPreBD
        '
        Me.btnPreBD.BackColor = System.Drawing.Color.Transparent
        Me.btnPreBD.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreBD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreBD.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreBD.FlatAppearance.BorderSize = 0
        Me.btnPreBD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPreBD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPreBD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreBD.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreBD.Location = New System.Drawing.Point(415, 520)
        Me.btnPreBD.Name = "btnPreBD"
        Me.btnPreBD.Size = New System.Drawing.Size(151, 30)
        Me.btnPreBD.TabIndex = 26
        Me.btnPreBD.Text = "Previous"
        Me.btnPreBD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreBD, "Previous")
        Me.btnPreBD.UseVisualStyleBackColor = False
        '
        'btnNxtProject
        '
        Me.btnNxtProject.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtProject.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
        Me.btnNxtProject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtProject.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtProject.FlatAppearance.BorderSize = 0
        Me.btnNxtProject.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtProject.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtProject.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtProject.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtProject.Location = New System.Drawing.Point(320, 530)
        Me.btnNxtProject.Name = "btnNxtProject"
        Me.btnNxtProject.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtProject.TabIndex = 669
        Me.btnNxtProject.Text = "Next"
        Me.btnNxtProject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtProject, "Next")
        Me.btnNxtProject.UseVisualStyleBackColor = False
        Me.btnNxtProject.Visible = False
        '
        'btnCloseEmp
        '
        Me.btnCloseEmp.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseEmp.BackgroundImage = Global.TimeTracker.My.Resources.Resources.skip_gray_wizard
        Me.btnCloseEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCloseEmp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCloseEmp.FlatAppearance.BorderSize = 0
        Me.btnCloseEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCloseEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCloseEmp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseEmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseEmp.Location = New System.Drawing.Point(38, 564)
        Me.btnCloseEmp.Name = "btnCloseEmp"
        Me.btnCloseEmp.Size = New System.Drawing.Size(102, 30)
        Me.btnCloseEmp.TabIndex = 8
        Me.btnCloseEmp.Text = "Skip"
        Me.btnCloseEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnCloseEmp, "Skip Wizard")
        Me.btnCloseEmp.UseVisualStyleBackColor = False
        Me.btnCloseEmp.Visible = False
        '
        'btnPreEmp
        '
        Me.btnPreEmp.BackColor = System.Drawing.Color.Transparent
        Me.btnPreEmp.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
        Me.btnPreEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPreEmp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPreEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnPreEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnPreEmp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreEmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreEmp.Location = New System.Drawing.Point(152, 527)
        Me.btnPreEmp.Name = "btnPreEmp"
        Me.btnPreEmp.Size = New System.Drawing.Size(151, 30)
        Me.btnPreEmp.TabIndex = 7
        Me.btnPreEmp.Text = "Previous"
        Me.btnPreEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPreEmp, "Previous")
        Me.btnPreEmp.UseVisualStyleBackColor = False
        Me.btnPreEmp.Visible = False
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.Transparent
        Me.btnFinish.BackgroundImage = Global.TimeTracker.My.Resources.Resources.finish_green_wizard
        Me.btnFinish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFinish.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFinish.FlatAppearance.BorderSize = 0
        Me.btnFinish.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFinish.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFinish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinish.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinish.Location = New System.Drawing.Point(266, 563)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(129, 30)
        Me.btnFinish.TabIndex = 25
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnFinish, "Finish")
        Me.btnFinish.UseVisualStyleBackColor = False
        Me.btnFinish.Visible = False
        '
        'btnFinishNew
        '
        Me.btnFinishNew.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnFinishNew.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnFinishNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinishNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinishNew.ForeColor = System.Drawing.Color.White
        Me.btnFinishNew.Location = New System.Drawing.Point(570, 496)
        Me.btnFinishNew.Name = "btnFinishNew"
        Me.btnFinishNew.Size = New System.Drawing.Size(106, 28)
        Me.btnFinishNew.TabIndex = 699
        Me.btnFinishNew.Text = "Finish"
        Me.btnFinishNew.UseVisualStyleBackColor = False
        Me.btnFinishNew.Visible = False
        '
        'btnPreviousNew
        '
        Me.btnPreviousNew.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnPreviousNew.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnPreviousNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviousNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviousNew.ForeColor = System.Drawing.Color.White
        Me.btnPreviousNew.Location = New System.Drawing.Point(458, 496)
        Me.btnPreviousNew.Name = "btnPreviousNew"
        Me.btnPreviousNew.Size = New System.Drawing.Size(106, 28)
        Me.btnPreviousNew.TabIndex = 697
        Me.btnPreviousNew.Text = "< Previous"
        Me.btnPreviousNew.UseVisualStyleBackColor = False
        '
        'btnNextNew
        '
        Me.btnNextNew.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnNextNew.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnNextNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextNew.ForeColor = System.Drawing.Color.White
        Me.btnNextNew.Location = New System.Drawing.Point(570, 500)
        Me.btnNextNew.Name = "btnNextNew"
        Me.btnNextNew.Size = New System.Drawing.Size(106, 28)
        Me.btnNextNew.TabIndex = 700
        Me.btnNextNew.Text = "Next >"
        Me.btnNextNew.UseVisualStyleBackColor = False
        '
        'btnSkipNew
        '
        Me.btnSkipNew.BackColor = System.Drawing.Color.Gray
        Me.btnSkipNew.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSkipNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.btnSkipNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipNew.ForeColor = System.Drawing.Color.White
        Me.btnSkipNew.Location = New System.Drawing.Point(25, 497)
        Me.btnSkipNew.Name = "btnSkipNew"
        Me.btnSkipNew.Size = New System.Drawing.Size(106, 28)
        Me.btnSkipNew.TabIndex = 701
        Me.btnSkipNew.Text = "Skip Wizard"
        Me.btnSkipNew.UseVisualStyleBackColor = False
        '
        'frmWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(697, 563)
        Me.Controls.Add(Me.btnSkipNew)
        Me.Controls.Add(Me.btnNxtProject)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnFinishNew)
        Me.Controls.Add(Me.tcTTWizard)
        Me.Controls.Add(Me.btnPreviousNew)
        Me.Controls.Add(Me.btnNextNew)
        Me.Controls.Add(Me.btnPreEmp)
        Me.Controls.Add(Me.btnCloseEmp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Time Tracker Startup Wizard"
        Me.tcTTWizard.ResumeLayout(False)
        Me.tpIntroduction.ResumeLayout(False)
        Me.tpIntroduction.PerformLayout()
        Me.tpEmployee.ResumeLayout(False)
        Me.tpEmployee.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.pbEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpReportingManager.ResumeLayout(False)
        Me.tpReportingManager.PerformLayout()
        CType(Me.ugbRM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbRM.ResumeLayout(False)
        Me.ugbRM.PerformLayout()
        CType(Me.pbRM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpProject.ResumeLayout(False)
        Me.tpProject.PerformLayout()
        CType(Me.ugbPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbPro.ResumeLayout(False)
        Me.ugbPro.PerformLayout()
        CType(Me.pbProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpTask.ResumeLayout(False)
        Me.tpTask.PerformLayout()
        CType(Me.ugbTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbTask.ResumeLayout(False)
        Me.ugbTask.PerformLayout()
        CType(Me.pbTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpExpense.ResumeLayout(False)
        Me.tpExpense.PerformLayout()
        CType(Me.ugbExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbExpense.ResumeLayout(False)
        Me.ugbExpense.PerformLayout()
        CType(Me.pbExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpWeeklyOff.ResumeLayout(False)
        Me.tpWeeklyOff.PerformLayout()
        CType(Me.ugbWO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbWO.ResumeLayout(False)
        Me.ugbWO.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpLeave.ResumeLayout(False)
        Me.tpLeave.PerformLayout()
        CType(Me.ugbLeave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbLeave.ResumeLayout(False)
        Me.ugbLeave.PerformLayout()
        CType(Me.pbLeave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpOT.ResumeLayout(False)
        Me.tpOT.PerformLayout()
        CType(Me.ugbOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbOT.ResumeLayout(False)
        Me.ugbOT.PerformLayout()
        CType(Me.pbOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBDEntry.ResumeLayout(False)
        Me.tpBDEntry.PerformLayout()
        CType(Me.ugbBDE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbBDE.ResumeLayout(False)
        Me.ugbBDE.PerformLayout()
        CType(Me.pbBDE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDMS.ResumeLayout(False)
        Me.tpDMS.PerformLayout()
        CType(Me.ugbDMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDMS.ResumeLayout(False)
        Me.ugbDMS.PerformLayout()
        CType(Me.pbDMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpThankyou.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
