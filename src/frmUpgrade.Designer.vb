<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpgrade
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpgrade))
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.picUpgrade = New System.Windows.Forms.PictureBox()
        Me.lblUpgradeto2015 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.btnUpgrade = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lbl2015 = New System.Windows.Forms.Label()
        Me.lbl2014 = New System.Windows.Forms.Label()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblProject2014 = New System.Windows.Forms.Label()
        Me.lblTimesheet2014 = New System.Windows.Forms.Label()
        Me.lblProject2015 = New System.Windows.Forms.Label()
        Me.lblTimesheet2015 = New System.Windows.Forms.Label()
        Me.btnLogin = New System.Windows.Forms.Button()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.picUpgrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.picUpgrade)
        Me.ugbDetails.Controls.Add(Me.lblUpgradeto2015)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.ugbDetails.ForeColor = System.Drawing.Color.White
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 0)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(371, 98)
        Me.ugbDetails.TabIndex = 665
        '
        'picUpgrade
        '
        Me.picUpgrade.Image = Global.TimeTracker.My.Resources.Resources.upgrade
        Me.picUpgrade.Location = New System.Drawing.Point(12, 13)
        Me.picUpgrade.Name = "picUpgrade"
        Me.picUpgrade.Size = New System.Drawing.Size(75, 75)
        Me.picUpgrade.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUpgrade.TabIndex = 6649
        Me.picUpgrade.TabStop = False
        '
        'lblUpgradeto2015
        '
        Me.lblUpgradeto2015.BackColor = System.Drawing.Color.Transparent
        Me.lblUpgradeto2015.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgradeto2015.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblUpgradeto2015.Location = New System.Drawing.Point(93, 36)
        Me.lblUpgradeto2015.Name = "lblUpgradeto2015"
        Me.lblUpgradeto2015.Size = New System.Drawing.Size(260, 32)
        Me.lblUpgradeto2015.TabIndex = 665
        Me.lblUpgradeto2015.Text = "Upgrade To 2015"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_right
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
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = Global.TimeTracker.My.Resources.Resources.green_left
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
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.ForeColor = System.Drawing.Color.Maroon
        Me.lblNote.Location = New System.Drawing.Point(33, 293)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(182, 13)
        Me.lblNote.TabIndex = 6653
        Me.lblNote.Text = "Kindly Note: Timesheet detail deleted"
        '
        'btnUpgrade
        '
        Me.btnUpgrade.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnUpgrade.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnUpgrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpgrade.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpgrade.ForeColor = System.Drawing.Color.White
        Me.btnUpgrade.Location = New System.Drawing.Point(261, 241)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(81, 28)
        Me.btnUpgrade.TabIndex = 6650
        Me.btnUpgrade.Text = "Upgrade"
        Me.btnUpgrade.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(139, 241)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 6651
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lbl2015
        '
        Me.lbl2015.AutoSize = True
        Me.lbl2015.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2015.Location = New System.Drawing.Point(272, 113)
        Me.lbl2015.Name = "lbl2015"
        Me.lbl2015.Size = New System.Drawing.Size(49, 19)
        Me.lbl2015.TabIndex = 6649
        Me.lbl2015.Text = "2015"
        '
        'lbl2014
        '
        Me.lbl2014.AutoSize = True
        Me.lbl2014.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2014.Location = New System.Drawing.Point(155, 113)
        Me.lbl2014.Name = "lbl2014"
        Me.lbl2014.Size = New System.Drawing.Size(49, 19)
        Me.lbl2014.TabIndex = 6648
        Me.lbl2014.Text = "2014"
        Me.lbl2014.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduct.Location = New System.Drawing.Point(33, 159)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(41, 13)
        Me.lblProduct.TabIndex = 6654
        Me.lblProduct.Text = "Project"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 6655
        Me.Label1.Text = "Timesheet"
        '
        'lblProject2014
        '
        Me.lblProject2014.AutoSize = True
        Me.lblProject2014.Location = New System.Drawing.Point(158, 160)
        Me.lblProject2014.Name = "lblProject2014"
        Me.lblProject2014.Size = New System.Drawing.Size(39, 13)
        Me.lblProject2014.TabIndex = 6656
        Me.lblProject2014.Text = "Label2"
        '
        'lblTimesheet2014
        '
        Me.lblTimesheet2014.AutoSize = True
        Me.lblTimesheet2014.Location = New System.Drawing.Point(158, 204)
        Me.lblTimesheet2014.Name = "lblTimesheet2014"
        Me.lblTimesheet2014.Size = New System.Drawing.Size(39, 13)
        Me.lblTimesheet2014.TabIndex = 6657
        Me.lblTimesheet2014.Text = "Label3"
        '
        'lblProject2015
        '
        Me.lblProject2015.AutoSize = True
        Me.lblProject2015.Location = New System.Drawing.Point(275, 160)
        Me.lblProject2015.Name = "lblProject2015"
        Me.lblProject2015.Size = New System.Drawing.Size(39, 13)
        Me.lblProject2015.TabIndex = 6658
        Me.lblProject2015.Text = "Label4"
        '
        'lblTimesheet2015
        '
        Me.lblTimesheet2015.AutoSize = True
        Me.lblTimesheet2015.Location = New System.Drawing.Point(275, 204)
        Me.lblTimesheet2015.Name = "lblTimesheet2015"
        Me.lblTimesheet2015.Size = New System.Drawing.Size(39, 13)
        Me.lblTimesheet2015.TabIndex = 6659
        Me.lblTimesheet2015.Text = "Label5"
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnLogin.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.ForeColor = System.Drawing.Color.White
        Me.btnLogin.Location = New System.Drawing.Point(261, 241)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(81, 28)
        Me.btnLogin.TabIndex = 6660
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'frmUpgrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(371, 344)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.lblTimesheet2015)
        Me.Controls.Add(Me.lblProject2015)
        Me.Controls.Add(Me.lblTimesheet2014)
        Me.Controls.Add(Me.lblProject2014)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.btnUpgrade)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lbl2015)
        Me.Controls.Add(Me.lbl2014)
        Me.Controls.Add(Me.ugbDetails)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpgrade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUpgrade"
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        CType(Me.picUpgrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblUpgradeto2015 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents btnUpgrade As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lbl2015 As System.Windows.Forms.Label
    Friend WithEvents lbl2014 As System.Windows.Forms.Label
    Friend WithEvents picUpgrade As System.Windows.Forms.PictureBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProject2014 As System.Windows.Forms.Label
    Friend WithEvents lblTimesheet2014 As System.Windows.Forms.Label
    Friend WithEvents lblProject2015 As System.Windows.Forms.Label
    Friend WithEvents lblTimesheet2015 As System.Windows.Forms.Label
    Friend WithEvents btnLogin As System.Windows.Forms.Button
End Class
