<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.lblLogin = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.epLogin = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblBetaRelease = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblDemo = New System.Windows.Forms.Label
        Me.lblSupport = New System.Windows.Forms.Label
        Me.lblGalbetia = New System.Windows.Forms.LinkLabel
        Me.lblText = New System.Windows.Forms.Label
        Me.ConMenuAdmin = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmINISetting = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLicenceRequest = New System.Windows.Forms.ToolStripMenuItem
        Me.lblEdition = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnlogin = New System.Windows.Forms.Button
        Me.btnLKey = New System.Windows.Forms.Button
        Me.ttLogin = New System.Windows.Forms.ToolTip(Me.components)
        Me.picExit = New System.Windows.Forms.PictureBox
        Me.picSetting = New System.Windows.Forms.PictureBox
        Me.picLogin = New System.Windows.Forms.PictureBox
        Me.picspinso = New System.Windows.Forms.PictureBox
        Me.picthinclient = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.picTimeTracker = New System.Windows.Forms.PictureBox
        Me.btnLoginNew = New System.Windows.Forms.Button
        Me.lblYear = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblSpinsolite = New System.Windows.Forms.LinkLabel
        CType(Me.epLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ConMenuAdmin.SuspendLayout()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picthinclient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeTracker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.BackColor = System.Drawing.Color.White
        Me.lblLogin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.ForeColor = System.Drawing.Color.Black
        Me.lblLogin.Location = New System.Drawing.Point(113, 83)
        Me.lblLogin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(37, 13)
        Me.lblLogin.TabIndex = 0
        Me.lblLogin.Text = "Login"
        Me.lblLogin.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.BackColor = System.Drawing.Color.White
        Me.lblPassword.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.Color.Black
        Me.lblPassword.Location = New System.Drawing.Point(81, 114)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(61, 13)
        Me.lblPassword.TabIndex = 1
        Me.lblPassword.Text = "Password"
        Me.lblPassword.Visible = False
        '
        'txtLogin
        '
        Me.txtLogin.BackColor = System.Drawing.Color.White
        Me.txtLogin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.ForeColor = System.Drawing.Color.Black
        Me.txtLogin.Location = New System.Drawing.Point(171, 82)
        Me.txtLogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLogin.MaxLength = 10
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(195, 21)
        Me.txtLogin.TabIndex = 2
        Me.txtLogin.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(171, 111)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPassword.MaxLength = 10
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(195, 21)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Visible = False
        '
        'epLogin
        '
        Me.epLogin.ContainerControl = Me
        '
        'lblBetaRelease
        '
        Me.lblBetaRelease.AutoSize = True
        Me.lblBetaRelease.BackColor = System.Drawing.Color.Transparent
        Me.lblBetaRelease.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBetaRelease.ForeColor = System.Drawing.Color.Maroon
        Me.lblBetaRelease.Location = New System.Drawing.Point(-9, 69)
        Me.lblBetaRelease.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBetaRelease.Name = "lblBetaRelease"
        Me.lblBetaRelease.Size = New System.Drawing.Size(102, 13)
        Me.lblBetaRelease.TabIndex = 13
        Me.lblBetaRelease.Text = "Beta Release : 1"
        Me.lblBetaRelease.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBetaRelease.Visible = False
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblVersion.Location = New System.Drawing.Point(9, 233)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(357, 28)
        Me.lblVersion.TabIndex = 15
        Me.lblVersion.Text = "TimeTracker Lite 2015"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDemo
        '
        Me.lblDemo.AutoSize = True
        Me.lblDemo.BackColor = System.Drawing.Color.Transparent
        Me.lblDemo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.Red
        Me.lblDemo.Location = New System.Drawing.Point(258, 301)
        Me.lblDemo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(98, 16)
        Me.lblDemo.TabIndex = 16
        Me.lblDemo.Text = "Trial Version"
        Me.lblDemo.Visible = False
        '
        'lblSupport
        '
        Me.lblSupport.BackColor = System.Drawing.Color.Transparent
        Me.lblSupport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupport.ForeColor = System.Drawing.Color.Red
        Me.lblSupport.Location = New System.Drawing.Point(61, 146)
        Me.lblSupport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(293, 14)
        Me.lblSupport.TabIndex = 17
        Me.lblSupport.Text = "No Support"
        Me.lblSupport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSupport.Visible = False
        '
        'lblGalbetia
        '
        Me.lblGalbetia.AutoSize = True
        Me.lblGalbetia.BackColor = System.Drawing.Color.Transparent
        Me.lblGalbetia.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGalbetia.ForeColor = System.Drawing.Color.Orange
        Me.lblGalbetia.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblGalbetia.LinkColor = System.Drawing.Color.Orange
        Me.lblGalbetia.Location = New System.Drawing.Point(113, 53)
        Me.lblGalbetia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGalbetia.Name = "lblGalbetia"
        Me.lblGalbetia.Size = New System.Drawing.Size(155, 13)
        Me.lblGalbetia.TabIndex = 22
        Me.lblGalbetia.TabStop = True
        Me.lblGalbetia.Text = "galbetia.example/Time_Tracker"
        Me.lblGalbetia.Visible = False
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Gray
        Me.lblText.Location = New System.Drawing.Point(113, 37)
        Me.lblText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(260, 16)
        Me.lblText.TabIndex = 23
        Me.lblText.Text = "a software product company"
        Me.lblText.Visible = False
        '
        'ConMenuAdmin
        '
        Me.ConMenuAdmin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConMenuAdmin.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmINISetting, Me.tsmLicenceRequest})
        Me.ConMenuAdmin.Name = "ConMenuAdmin"
        Me.ConMenuAdmin.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ConMenuAdmin.Size = New System.Drawing.Size(178, 48)
        '
        'tsmINISetting
        '
        Me.tsmINISetting.Name = "tsmINISetting"
        Me.tsmINISetting.Size = New System.Drawing.Size(177, 22)
        Me.tsmINISetting.Text = "INI Settings"
        '
        'tsmLicenceRequest
        '
        Me.tsmLicenceRequest.Name = "tsmLicenceRequest"
        Me.tsmLicenceRequest.Size = New System.Drawing.Size(177, 22)
        Me.tsmLicenceRequest.Text = "License Request"
        Me.tsmLicenceRequest.Visible = False
        '
        'lblEdition
        '
        Me.lblEdition.AutoSize = True
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEdition.Location = New System.Drawing.Point(432, 69)
        Me.lblEdition.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(39, 14)
        Me.lblEdition.TabIndex = 26
        Me.lblEdition.Text = "Basic"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttLogin.SetToolTip(Me.lblEdition, "Galbetia Lite : free business apps")
        Me.lblEdition.Visible = False
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(539, 92)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 25)
        Me.btnExit.TabIndex = 27
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.btnExit.Visible = False
        '
        'btnlogin
        '
        Me.btnlogin.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnlogin.Location = New System.Drawing.Point(697, 268)
        Me.btnlogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnlogin.Name = "btnlogin"
        Me.btnlogin.Size = New System.Drawing.Size(100, 25)
        Me.btnlogin.TabIndex = 4
        Me.btnlogin.Text = "Login"
        Me.btnlogin.UseVisualStyleBackColor = True
        '
        'btnLKey
        '
        Me.btnLKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLKey.Location = New System.Drawing.Point(539, 61)
        Me.btnLKey.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnLKey.Name = "btnLKey"
        Me.btnLKey.Size = New System.Drawing.Size(100, 29)
        Me.btnLKey.TabIndex = 28
        Me.btnLKey.Text = "Lkey"
        Me.btnLKey.UseVisualStyleBackColor = True
        Me.btnLKey.Visible = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(328, 52)
        Me.picExit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(28, 24)
        Me.picExit.TabIndex = 25
        Me.picExit.TabStop = False
        Me.ttLogin.SetToolTip(Me.picExit, "Close")
        '
        'picSetting
        '
        Me.picSetting.BackColor = System.Drawing.Color.Transparent
        Me.picSetting.Location = New System.Drawing.Point(403, 244)
        Me.picSetting.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSetting.Name = "picSetting"
        Me.picSetting.Size = New System.Drawing.Size(33, 24)
        Me.picSetting.TabIndex = 24
        Me.picSetting.TabStop = False
        Me.ttLogin.SetToolTip(Me.picSetting, "Settings")
        Me.picSetting.Visible = False
        '
        'picLogin
        '
        Me.picLogin.BackColor = System.Drawing.Color.Transparent
        Me.picLogin.Location = New System.Drawing.Point(372, 13)
        Me.picLogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picLogin.Name = "picLogin"
        Me.picLogin.Size = New System.Drawing.Size(111, 31)
        Me.picLogin.TabIndex = 18
        Me.picLogin.TabStop = False
        Me.ttLogin.SetToolTip(Me.picLogin, "Click Login")
        Me.picLogin.Visible = False
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picspinso.Location = New System.Drawing.Point(5, 8)
        Me.picspinso.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(126, 11)
        Me.picspinso.TabIndex = 36
        Me.picspinso.TabStop = False
        Me.ttLogin.SetToolTip(Me.picspinso, "GalbetiaLite : free business apps")
        '
        'picthinclient
        '
        Me.picthinclient.BackColor = System.Drawing.Color.Transparent
        Me.picthinclient.Image = My.Resources.Resources.ThinClient
        Me.picthinclient.Location = New System.Drawing.Point(12, 121)
        Me.picthinclient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picthinclient.Name = "picthinclient"
        Me.picthinclient.Size = New System.Drawing.Size(24, 19)
        Me.picthinclient.TabIndex = 29
        Me.picthinclient.TabStop = False
        Me.picthinclient.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(113, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 15)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Oakridge Software"
        Me.Label1.Visible = False
        '
        'picTimeTracker
        '
        Me.picTimeTracker.BackColor = System.Drawing.Color.Transparent
        Me.picTimeTracker.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTimeTracker.Location = New System.Drawing.Point(45, 164)
        Me.picTimeTracker.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picTimeTracker.Name = "picTimeTracker"
        Me.picTimeTracker.Size = New System.Drawing.Size(259, 39)
        Me.picTimeTracker.TabIndex = 37
        Me.picTimeTracker.TabStop = False
        '
        'btnLoginNew
        '
        Me.btnLoginNew.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnLoginNew.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnLoginNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoginNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoginNew.ForeColor = System.Drawing.Color.White
        Me.btnLoginNew.Location = New System.Drawing.Point(403, 233)
        Me.btnLoginNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnLoginNew.Name = "btnLoginNew"
        Me.btnLoginNew.Size = New System.Drawing.Size(80, 29)
        Me.btnLoginNew.TabIndex = 38
        Me.btnLoginNew.Text = "Login"
        Me.btnLoginNew.UseVisualStyleBackColor = False
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblYear.Font = New System.Drawing.Font("Script MT Bold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.lblYear.Location = New System.Drawing.Point(255, 176)
        Me.lblYear.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(90, 25)
        Me.lblYear.TabIndex = 45
        Me.lblYear.Text = "Lite 2015"
        Me.lblYear.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.LightGray
        Me.btnClose.Location = New System.Drawing.Point(475, 9)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(28, 31)
        Me.btnClose.TabIndex = 52
        Me.btnClose.Text = "X"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblSpinsolite
        '
        Me.lblSpinsolite.AutoSize = True
        Me.lblSpinsolite.BackColor = System.Drawing.Color.Transparent
        Me.lblSpinsolite.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.lblSpinsolite.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpinsolite.ForeColor = System.Drawing.Color.Silver
        Me.lblSpinsolite.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblSpinsolite.LinkColor = System.Drawing.Color.Silver
        Me.lblSpinsolite.Location = New System.Drawing.Point(35, 50)
        Me.lblSpinsolite.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSpinsolite.Name = "lblSpinsolite"
        Me.lblSpinsolite.Size = New System.Drawing.Size(107, 16)
        Me.lblSpinsolite.TabIndex = 53
        Me.lblSpinsolite.TabStop = True
        Me.lblSpinsolite.Text = "GalbetiaLite.example"
        Me.lblSpinsolite.Visible = False
        Me.lblSpinsolite.VisitedLinkColor = System.Drawing.Color.DimGray
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnlogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.login
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(514, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblSpinsolite)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.picTimeTracker)
        Me.Controls.Add(Me.btnlogin)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.btnLoginNew)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picSetting)
        Me.Controls.Add(Me.lblGalbetia)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.picthinclient)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.lblBetaRelease)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnLKey)
        Me.Controls.Add(Me.picLogin)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.lblLogin)
        Me.Controls.Add(Me.lblVersion)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Silver
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login - Time Tracker"
        CType(Me.epLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ConMenuAdmin.ResumeLayout(False)
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picthinclient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeTracker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLogin As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents epLogin As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblBetaRelease As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents lblSupport As System.Windows.Forms.Label
    Friend WithEvents picLogin As System.Windows.Forms.PictureBox
    Friend WithEvents picSetting As System.Windows.Forms.PictureBox
    Friend WithEvents lblGalbetia As System.Windows.Forms.LinkLabel
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents ConMenuAdmin As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmINISetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLicenceRequest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblEdition As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnlogin As System.Windows.Forms.Button
    Friend WithEvents btnLKey As System.Windows.Forms.Button
    Friend WithEvents ttLogin As System.Windows.Forms.ToolTip
    Friend WithEvents picthinclient As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picTimeTracker As System.Windows.Forms.PictureBox
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents btnLoginNew As System.Windows.Forms.Button
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblSpinsolite As System.Windows.Forms.LinkLabel
End Class
