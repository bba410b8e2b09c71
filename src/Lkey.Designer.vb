<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lkey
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtProductKey = New System.Windows.Forms.TextBox()
        Me.lblProductKey = New System.Windows.Forms.Label()
        Me.lblLkey = New System.Windows.Forms.Label()
        Me.txtLkey = New System.Windows.Forms.TextBox()
        Me.btnAMCKey = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOldAmcKey = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAmcKey = New System.Windows.Forms.TextBox()
        Me.dtpExpirydate = New System.Windows.Forms.DateTimePicker()
        Me.cboSupportType = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(551, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Lkey"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtProductKey
        '
        Me.txtProductKey.Location = New System.Drawing.Point(98, 27)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.Size = New System.Drawing.Size(444, 20)
        Me.txtProductKey.TabIndex = 1
        '
        'lblProductKey
        '
        Me.lblProductKey.AutoSize = True
        Me.lblProductKey.Location = New System.Drawing.Point(27, 30)
        Me.lblProductKey.Name = "lblProductKey"
        Me.lblProductKey.Size = New System.Drawing.Size(65, 13)
        Me.lblProductKey.TabIndex = 2
        Me.lblProductKey.Text = "Product Key"
        '
        'lblLkey
        '
        Me.lblLkey.AutoSize = True
        Me.lblLkey.Location = New System.Drawing.Point(27, 56)
        Me.lblLkey.Name = "lblLkey"
        Me.lblLkey.Size = New System.Drawing.Size(34, 13)
        Me.lblLkey.TabIndex = 4
        Me.lblLkey.Text = "L Key"
        '
        'txtLkey
        '
        Me.txtLkey.Location = New System.Drawing.Point(98, 53)
        Me.txtLkey.Name = "txtLkey"
        Me.txtLkey.Size = New System.Drawing.Size(423, 20)
        Me.txtLkey.TabIndex = 3
        '
        'btnAMCKey
        '
        Me.btnAMCKey.Location = New System.Drawing.Point(231, 197)
        Me.btnAMCKey.Name = "btnAMCKey"
        Me.btnAMCKey.Size = New System.Drawing.Size(75, 23)
        Me.btnAMCKey.TabIndex = 5
        Me.btnAMCKey.Text = "AMC Key"
        Me.btnAMCKey.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Old AMc Key"
        '
        'txtOldAmcKey
        '
        Me.txtOldAmcKey.Location = New System.Drawing.Point(87, 120)
        Me.txtOldAmcKey.Name = "txtOldAmcKey"
        Me.txtOldAmcKey.Size = New System.Drawing.Size(423, 20)
        Me.txtOldAmcKey.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "AMc Key"
        '
        'txtAmcKey
        '
        Me.txtAmcKey.Location = New System.Drawing.Point(87, 158)
        Me.txtAmcKey.Name = "txtAmcKey"
        Me.txtAmcKey.Size = New System.Drawing.Size(423, 20)
        Me.txtAmcKey.TabIndex = 8
        '
        'dtpExpirydate
        '
        Me.dtpExpirydate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpirydate.Location = New System.Drawing.Point(526, 120)
        Me.dtpExpirydate.Name = "dtpExpirydate"
        Me.dtpExpirydate.Size = New System.Drawing.Size(100, 20)
        Me.dtpExpirydate.TabIndex = 10
        '
        'cboSupportType
        '
        Me.cboSupportType.FormattingEnabled = True
        Me.cboSupportType.Items.AddRange(New Object() {"Basic", "Standard", "Premium"})
        Me.cboSupportType.Location = New System.Drawing.Point(526, 158)
        Me.cboSupportType.Name = "cboSupportType"
        Me.cboSupportType.Size = New System.Drawing.Size(114, 21)
        Me.cboSupportType.TabIndex = 11
        '
        'Lkey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 266)
        Me.Controls.Add(Me.cboSupportType)
        Me.Controls.Add(Me.dtpExpirydate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAmcKey)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOldAmcKey)
        Me.Controls.Add(Me.btnAMCKey)
        Me.Controls.Add(Me.lblLkey)
        Me.Controls.Add(Me.txtLkey)
        Me.Controls.Add(Me.lblProductKey)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Lkey"
        Me.Text = "Lkey"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtProductKey As System.Windows.Forms.TextBox
    Friend WithEvents lblProductKey As System.Windows.Forms.Label
    Friend WithEvents lblLkey As System.Windows.Forms.Label
    Friend WithEvents txtLkey As System.Windows.Forms.TextBox
    Friend WithEvents btnAMCKey As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOldAmcKey As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmcKey As System.Windows.Forms.TextBox
    Friend WithEvents dtpExpirydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSupportType As System.Windows.Forms.ComboBox
End Class
