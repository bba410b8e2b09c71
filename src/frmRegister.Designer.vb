<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblProdname = New System.Windows.Forms.Label
        Me.txtprodname = New System.Windows.Forms.TextBox
        Me.txtEdition = New System.Windows.Forms.TextBox
        Me.lblprodEdition = New System.Windows.Forms.Label
        Me.txtversion = New System.Windows.Forms.TextBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblLicenseType = New System.Windows.Forms.Label
        Me.cmblictype = New System.Windows.Forms.ComboBox
        Me.lblusernos = New System.Windows.Forms.Label
        Me.txtusernos = New System.Windows.Forms.TextBox
        Me.lblexpirydate = New System.Windows.Forms.Label
        Me.txtexpirydate = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.txtemail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txttelephone = New System.Windows.Forms.TextBox
        Me.lbltelephone = New System.Windows.Forms.Label
        Me.txtaddress = New System.Windows.Forms.TextBox
        Me.lbladdress = New System.Windows.Forms.Label
        Me.txtcusname = New System.Windows.Forms.TextBox
        Me.lblcompany = New System.Windows.Forms.Label
        Me.txtprodcode = New System.Windows.Forms.TextBox
        Me.lblprodcode = New System.Windows.Forms.Label
        Me.rdoYes = New System.Windows.Forms.RadioButton
        Me.rdoNo = New System.Windows.Forms.RadioButton
        Me.lblfirstbuy = New System.Windows.Forms.Label
        Me.txtoldprodcode = New System.Windows.Forms.TextBox
        Me.lbloldprodcode = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.lblProductUpdate = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.cmsMore = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmGenerateSurrenderKey = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmUpdateSurrenderKey = New System.Windows.Forms.ToolStripMenuItem
        Me.btnmoredetails = New System.Windows.Forms.Button
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblMyRep = New System.Windows.Forms.Label
        Me.lblRegister = New System.Windows.Forms.Label
        Me.lblAMCExpired = New System.Windows.Forms.Label
        Me.epRL = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtlicensetype = New System.Windows.Forms.TextBox
        Me.cmsMore.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.epRL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProdname
        '
        Me.lblProdname.AutoSize = True
        Me.lblProdname.Location = New System.Drawing.Point(431, 74)
        Me.lblProdname.Name = "lblProdname"
        Me.lblProdname.Size = New System.Drawing.Size(77, 13)
        Me.lblProdname.TabIndex = 0
        Me.lblProdname.Text = "Product Name "
        '
        'txtprodname
        '
        Me.txtprodname.BackColor = System.Drawing.Color.White
        Me.txtprodname.ForeColor = System.Drawing.Color.Black
        Me.txtprodname.Location = New System.Drawing.Point(558, 71)
        Me.txtprodname.Name = "txtprodname"
        Me.txtprodname.ReadOnly = True
        Me.txtprodname.Size = New System.Drawing.Size(224, 21)
        Me.txtprodname.TabIndex = 8
        Me.txtprodname.Text = "TimeTracker"
        '
        'txtEdition
        '
        Me.txtEdition.BackColor = System.Drawing.Color.White
        Me.txtEdition.ForeColor = System.Drawing.Color.Black
        Me.txtEdition.Location = New System.Drawing.Point(558, 99)
        Me.txtEdition.Name = "txtEdition"
        Me.txtEdition.ReadOnly = True
        Me.txtEdition.Size = New System.Drawing.Size(224, 21)
        Me.txtEdition.TabIndex = 9
        Me.txtEdition.Text = "Beta Release"
        '
        'lblprodEdition
        '
        Me.lblprodEdition.AutoSize = True
        Me.lblprodEdition.Location = New System.Drawing.Point(431, 102)
        Me.lblprodEdition.Name = "lblprodEdition"
        Me.lblprodEdition.Size = New System.Drawing.Size(42, 13)
        Me.lblprodEdition.TabIndex = 2
        Me.lblprodEdition.Text = "Edition "
        '
        'txtversion
        '
        Me.txtversion.BackColor = System.Drawing.Color.White
        Me.txtversion.ForeColor = System.Drawing.Color.Black
        Me.txtversion.Location = New System.Drawing.Point(558, 127)
        Me.txtversion.Name = "txtversion"
        Me.txtversion.ReadOnly = True
        Me.txtversion.Size = New System.Drawing.Size(224, 21)
        Me.txtversion.TabIndex = 10
        Me.txtversion.Text = "2011.100.9"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(431, 130)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(45, 13)
        Me.lblVersion.TabIndex = 4
        Me.lblVersion.Text = "Version "
        '
        'lblLicenseType
        '
        Me.lblLicenseType.AutoSize = True
        Me.lblLicenseType.Location = New System.Drawing.Point(431, 158)
        Me.lblLicenseType.Name = "lblLicenseType"
        Me.lblLicenseType.Size = New System.Drawing.Size(69, 13)
        Me.lblLicenseType.TabIndex = 6
        Me.lblLicenseType.Text = "License Type"
        '
        'cmblictype
        '
        Me.cmblictype.BackColor = System.Drawing.Color.White
        Me.cmblictype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblictype.ForeColor = System.Drawing.Color.Black
        Me.cmblictype.FormattingEnabled = True
        Me.cmblictype.Items.AddRange(New Object() {"Subscribe", "Online", "Buy", "Trial"})
        Me.cmblictype.Location = New System.Drawing.Point(558, 155)
        Me.cmblictype.Name = "cmblictype"
        Me.cmblictype.Size = New System.Drawing.Size(224, 21)
        Me.cmblictype.TabIndex = 11
        '
        'lblusernos
        '
        Me.lblusernos.AutoSize = True
        Me.lblusernos.Location = New System.Drawing.Point(432, 186)
        Me.lblusernos.Name = "lblusernos"
        Me.lblusernos.Size = New System.Drawing.Size(82, 13)
        Me.lblusernos.TabIndex = 8
        Me.lblusernos.Text = "No Of User(s) *"
        '
        'txtusernos
        '
        Me.txtusernos.BackColor = System.Drawing.Color.White
        Me.txtusernos.ForeColor = System.Drawing.Color.Black
        Me.txtusernos.Location = New System.Drawing.Point(558, 183)
        Me.txtusernos.MaxLength = 5
        Me.txtusernos.Name = "txtusernos"
        Me.txtusernos.Size = New System.Drawing.Size(224, 21)
        Me.txtusernos.TabIndex = 12
        Me.txtusernos.Text = "1"
        '
        'lblexpirydate
        '
        Me.lblexpirydate.AutoSize = True
        Me.lblexpirydate.Location = New System.Drawing.Point(431, 214)
        Me.lblexpirydate.Name = "lblexpirydate"
        Me.lblexpirydate.Size = New System.Drawing.Size(63, 13)
        Me.lblexpirydate.TabIndex = 10
        Me.lblexpirydate.Text = "Expiry Date"
        '
        'txtexpirydate
        '
        Me.txtexpirydate.BackColor = System.Drawing.Color.White
        Me.txtexpirydate.ForeColor = System.Drawing.Color.Black
        Me.txtexpirydate.Location = New System.Drawing.Point(558, 211)
        Me.txtexpirydate.Name = "txtexpirydate"
        Me.txtexpirydate.ReadOnly = True
        Me.txtexpirydate.Size = New System.Drawing.Size(224, 21)
        Me.txtexpirydate.TabIndex = 13
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(168, 418)
        Me.txtNotes.MaxLength = 255
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(226, 78)
        Me.txtNotes.TabIndex = 17
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(42, 421)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(35, 13)
        Me.lblNotes.TabIndex = 24
        Me.lblNotes.Text = "Notes"
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.Color.White
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.Location = New System.Drawing.Point(168, 338)
        Me.txtWebsite.MaxLength = 255
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(224, 21)
        Me.txtWebsite.TabIndex = 7
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Location = New System.Drawing.Point(41, 341)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 36
        Me.lblWebsite.Text = "Website"
        '
        'txtemail
        '
        Me.txtemail.BackColor = System.Drawing.Color.White
        Me.txtemail.ForeColor = System.Drawing.Color.Black
        Me.txtemail.Location = New System.Drawing.Point(168, 308)
        Me.txtemail.MaxLength = 255
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(224, 21)
        Me.txtemail.TabIndex = 6
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(41, 311)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(40, 13)
        Me.lblEmail.TabIndex = 34
        Me.lblEmail.Text = "Email *"
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(168, 278)
        Me.txtMobile.MaxLength = 255
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(224, 21)
        Me.txtMobile.TabIndex = 5
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Location = New System.Drawing.Point(42, 281)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(37, 13)
        Me.lblMobile.TabIndex = 32
        Me.lblMobile.Text = "Mobile"
        '
        'txttelephone
        '
        Me.txttelephone.BackColor = System.Drawing.Color.White
        Me.txttelephone.ForeColor = System.Drawing.Color.Black
        Me.txttelephone.Location = New System.Drawing.Point(168, 248)
        Me.txttelephone.MaxLength = 255
        Me.txttelephone.Name = "txttelephone"
        Me.txttelephone.Size = New System.Drawing.Size(224, 21)
        Me.txttelephone.TabIndex = 4
        '
        'lbltelephone
        '
        Me.lbltelephone.AutoSize = True
        Me.lbltelephone.Location = New System.Drawing.Point(42, 251)
        Me.lbltelephone.Name = "lbltelephone"
        Me.lbltelephone.Size = New System.Drawing.Size(66, 13)
        Me.lbltelephone.TabIndex = 30
        Me.lbltelephone.Text = "Telephone *"
        '
        'txtaddress
        '
        Me.txtaddress.BackColor = System.Drawing.Color.White
        Me.txtaddress.ForeColor = System.Drawing.Color.Black
        Me.txtaddress.Location = New System.Drawing.Point(168, 161)
        Me.txtaddress.MaxLength = 255
        Me.txtaddress.Multiline = True
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtaddress.Size = New System.Drawing.Size(224, 78)
        Me.txtaddress.TabIndex = 3
        '
        'lbladdress
        '
        Me.lbladdress.AutoSize = True
        Me.lbladdress.Location = New System.Drawing.Point(42, 164)
        Me.lbladdress.Name = "lbladdress"
        Me.lbladdress.Size = New System.Drawing.Size(55, 13)
        Me.lbladdress.TabIndex = 28
        Me.lbladdress.Text = "Address *"
        '
        'txtcusname
        '
        Me.txtcusname.BackColor = System.Drawing.Color.White
        Me.txtcusname.ForeColor = System.Drawing.Color.Black
        Me.txtcusname.Location = New System.Drawing.Point(168, 101)
        Me.txtcusname.MaxLength = 255
        Me.txtcusname.Name = "txtcusname"
        Me.txtcusname.Size = New System.Drawing.Size(224, 21)
        Me.txtcusname.TabIndex = 1
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.Location = New System.Drawing.Point(42, 104)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(91, 13)
        Me.lblcompany.TabIndex = 26
        Me.lblcompany.Text = "Company Name *"
        '
        'txtprodcode
        '
        Me.txtprodcode.BackColor = System.Drawing.Color.White
        Me.txtprodcode.ForeColor = System.Drawing.Color.Black
        Me.txtprodcode.Location = New System.Drawing.Point(168, 71)
        Me.txtprodcode.Name = "txtprodcode"
        Me.txtprodcode.ReadOnly = True
        Me.txtprodcode.Size = New System.Drawing.Size(224, 21)
        Me.txtprodcode.TabIndex = 0
        '
        'lblprodcode
        '
        Me.lblprodcode.AutoSize = True
        Me.lblprodcode.Location = New System.Drawing.Point(42, 74)
        Me.lblprodcode.Name = "lblprodcode"
        Me.lblprodcode.Size = New System.Drawing.Size(72, 13)
        Me.lblprodcode.TabIndex = 38
        Me.lblprodcode.Text = "Product Code"
        '
        'rdoYes
        '
        Me.rdoYes.AutoSize = True
        Me.rdoYes.Checked = True
        Me.rdoYes.Location = New System.Drawing.Point(166, 367)
        Me.rdoYes.Name = "rdoYes"
        Me.rdoYes.Size = New System.Drawing.Size(42, 17)
        Me.rdoYes.TabIndex = 14
        Me.rdoYes.TabStop = True
        Me.rdoYes.Text = "Yes"
        Me.rdoYes.UseVisualStyleBackColor = True
        '
        'rdoNo
        '
        Me.rdoNo.AutoSize = True
        Me.rdoNo.Location = New System.Drawing.Point(215, 367)
        Me.rdoNo.Name = "rdoNo"
        Me.rdoNo.Size = New System.Drawing.Size(38, 17)
        Me.rdoNo.TabIndex = 15
        Me.rdoNo.Text = "No"
        Me.rdoNo.UseVisualStyleBackColor = True
        '
        'lblfirstbuy
        '
        Me.lblfirstbuy.AutoSize = True
        Me.lblfirstbuy.Location = New System.Drawing.Point(42, 369)
        Me.lblfirstbuy.Name = "lblfirstbuy"
        Me.lblfirstbuy.Size = New System.Drawing.Size(49, 13)
        Me.lblfirstbuy.TabIndex = 42
        Me.lblfirstbuy.Text = "First Buy"
        '
        'txtoldprodcode
        '
        Me.txtoldprodcode.Enabled = False
        Me.txtoldprodcode.Location = New System.Drawing.Point(282, 384)
        Me.txtoldprodcode.MaxLength = 255
        Me.txtoldprodcode.Name = "txtoldprodcode"
        Me.txtoldprodcode.Size = New System.Drawing.Size(110, 21)
        Me.txtoldprodcode.TabIndex = 16
        '
        'lbloldprodcode
        '
        Me.lbloldprodcode.AutoSize = True
        Me.lbloldprodcode.Location = New System.Drawing.Point(160, 387)
        Me.lbloldprodcode.Name = "lbloldprodcode"
        Me.lbloldprodcode.Size = New System.Drawing.Size(121, 13)
        Me.lbloldprodcode.TabIndex = 43
        Me.lbloldprodcode.Text = "Existing Product Code *"
        '
        'btnRegister
        '
        Me.btnRegister.Enabled = False
        Me.btnRegister.Location = New System.Drawing.Point(168, 503)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(75, 23)
        Me.btnRegister.TabIndex = 18
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(250, 502)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 19
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.White
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(168, 131)
        Me.txtContactPerson.MaxLength = 255
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(224, 21)
        Me.txtContactPerson.TabIndex = 2
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.Location = New System.Drawing.Point(42, 134)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(90, 13)
        Me.lblContactPerson.TabIndex = 47
        Me.lblContactPerson.Text = "Contact Person *"
        '
        'lblProductUpdate
        '
        Me.lblProductUpdate.AutoSize = True
        Me.lblProductUpdate.ForeColor = System.Drawing.Color.Red
        Me.lblProductUpdate.Location = New System.Drawing.Point(418, 437)
        Me.lblProductUpdate.Name = "lblProductUpdate"
        Me.lblProductUpdate.Size = New System.Drawing.Size(42, 13)
        Me.lblProductUpdate.TabIndex = 49
        Me.lblProductUpdate.Text = "Update"
        Me.lblProductUpdate.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(417, 386)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 53
        Me.lblStatus.Text = "Status"
        Me.lblStatus.Visible = False
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(461, 383)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(224, 21)
        Me.txtStatus.TabIndex = 54
        Me.txtStatus.Visible = False
        '
        'cmsMore
        '
        Me.cmsMore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmGenerateSurrenderKey, Me.tsmUpdateSurrenderKey})
        Me.cmsMore.Name = "cmsMore"
        Me.cmsMore.ShowImageMargin = False
        Me.cmsMore.Size = New System.Drawing.Size(178, 48)
        '
        'tsmGenerateSurrenderKey
        '
        Me.tsmGenerateSurrenderKey.Name = "tsmGenerateSurrenderKey"
        Me.tsmGenerateSurrenderKey.Size = New System.Drawing.Size(177, 22)
        Me.tsmGenerateSurrenderKey.Text = "Generate Surrender Key"
        '
        'tsmUpdateSurrenderKey
        '
        Me.tsmUpdateSurrenderKey.Name = "tsmUpdateSurrenderKey"
        Me.tsmUpdateSurrenderKey.Size = New System.Drawing.Size(177, 22)
        Me.tsmUpdateSurrenderKey.Text = "Update Surrender Key"
        '
        'btnmoredetails
        '
        Me.btnmoredetails.BackgroundImage = My.Resources.Resources.moreinfo
        Me.btnmoredetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoredetails.ContextMenuStrip = Me.cmsMore
        Me.btnmoredetails.FlatAppearance.BorderSize = 0
        Me.btnmoredetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoredetails.Location = New System.Drawing.Point(359, 499)
        Me.btnmoredetails.Name = "btnmoredetails"
        Me.btnmoredetails.Size = New System.Drawing.Size(35, 30)
        Me.btnmoredetails.TabIndex = 118
        Me.btnmoredetails.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnmoredetails.UseVisualStyleBackColor = True
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblMyRep)
        Me.ugbDetails.Controls.Add(Me.lblRegister)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 0)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 666
        '
        'lblMyRep
        '
        Me.lblMyRep.AutoSize = True
        Me.lblMyRep.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMyRep.Location = New System.Drawing.Point(159, 9)
        Me.lblMyRep.Name = "lblMyRep"
        Me.lblMyRep.Size = New System.Drawing.Size(114, 32)
        Me.lblMyRep.TabIndex = 667
        Me.lblMyRep.Text = "License"
        '
        'lblRegister
        '
        Me.lblRegister.AutoSize = True
        Me.lblRegister.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegister.ForeColor = System.Drawing.Color.White
        Me.lblRegister.Location = New System.Drawing.Point(38, 9)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.Size = New System.Drawing.Size(127, 32)
        Me.lblRegister.TabIndex = 664
        Me.lblRegister.Text = "Register"
        '
        'lblAMCExpired
        '
        Me.lblAMCExpired.AutoSize = True
        Me.lblAMCExpired.ForeColor = System.Drawing.Color.Maroon
        Me.lblAMCExpired.Location = New System.Drawing.Point(788, 214)
        Me.lblAMCExpired.Name = "lblAMCExpired"
        Me.lblAMCExpired.Size = New System.Drawing.Size(68, 13)
        Me.lblAMCExpired.TabIndex = 667
        Me.lblAMCExpired.Text = "AMC Expired"
        Me.lblAMCExpired.Visible = False
        '
        'epRL
        '
        Me.epRL.ContainerControl = Me
        '
        'txtlicensetype
        '
        Me.txtlicensetype.BackColor = System.Drawing.Color.White
        Me.txtlicensetype.ForeColor = System.Drawing.Color.Black
        Me.txtlicensetype.Location = New System.Drawing.Point(788, 155)
        Me.txtlicensetype.Name = "txtlicensetype"
        Me.txtlicensetype.ReadOnly = True
        Me.txtlicensetype.Size = New System.Drawing.Size(224, 21)
        Me.txtlicensetype.TabIndex = 668
        Me.txtlicensetype.Visible = False
        '
        'frmRegister
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.txtlicensetype)
        Me.Controls.Add(Me.lblAMCExpired)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblProductUpdate)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblContactPerson)
        Me.Controls.Add(Me.txtoldprodcode)
        Me.Controls.Add(Me.lbloldprodcode)
        Me.Controls.Add(Me.rdoNo)
        Me.Controls.Add(Me.lblfirstbuy)
        Me.Controls.Add(Me.rdoYes)
        Me.Controls.Add(Me.btnmoredetails)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.txtprodcode)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.txtemail)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.txttelephone)
        Me.Controls.Add(Me.lblprodcode)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtcusname)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.lbltelephone)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtprodname)
        Me.Controls.Add(Me.lbladdress)
        Me.Controls.Add(Me.lblProdname)
        Me.Controls.Add(Me.lblcompany)
        Me.Controls.Add(Me.txtexpirydate)
        Me.Controls.Add(Me.txtusernos)
        Me.Controls.Add(Me.lblexpirydate)
        Me.Controls.Add(Me.cmblictype)
        Me.Controls.Add(Me.lblusernos)
        Me.Controls.Add(Me.txtversion)
        Me.Controls.Add(Me.lblLicenseType)
        Me.Controls.Add(Me.txtEdition)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblprodEdition)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRegister"
        Me.Text = "Register License"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.cmsMore.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.epRL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProdname As System.Windows.Forms.Label
    Friend WithEvents txtprodname As System.Windows.Forms.TextBox
    Friend WithEvents txtEdition As System.Windows.Forms.TextBox
    Friend WithEvents lblprodEdition As System.Windows.Forms.Label
    Friend WithEvents txtversion As System.Windows.Forms.TextBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblLicenseType As System.Windows.Forms.Label
    Friend WithEvents cmblictype As System.Windows.Forms.ComboBox
    Friend WithEvents lblusernos As System.Windows.Forms.Label
    Friend WithEvents txtusernos As System.Windows.Forms.TextBox
    Friend WithEvents lblexpirydate As System.Windows.Forms.Label
    Friend WithEvents txtexpirydate As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txttelephone As System.Windows.Forms.TextBox
    Friend WithEvents lbltelephone As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents lbladdress As System.Windows.Forms.Label
    Friend WithEvents txtcusname As System.Windows.Forms.TextBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents txtprodcode As System.Windows.Forms.TextBox
    Friend WithEvents lblprodcode As System.Windows.Forms.Label
    Friend WithEvents rdoYes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNo As System.Windows.Forms.RadioButton
    Friend WithEvents lblfirstbuy As System.Windows.Forms.Label
    Friend WithEvents txtoldprodcode As System.Windows.Forms.TextBox
    Friend WithEvents lbloldprodcode As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents lblProductUpdate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents btnmoredetails As System.Windows.Forms.Button
    Friend WithEvents cmsMore As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmGenerateSurrenderKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpdateSurrenderKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblMyRep As System.Windows.Forms.Label
    Friend WithEvents lblRegister As System.Windows.Forms.Label
    Friend WithEvents lblAMCExpired As System.Windows.Forms.Label
    Friend WithEvents epRL As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtlicensetype As System.Windows.Forms.TextBox
End Class
