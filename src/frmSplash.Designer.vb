<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.btnIagree = New System.Windows.Forms.Button
        Me.lblwarning = New System.Windows.Forms.Label
        Me.lblText = New System.Windows.Forms.Label
        Me.picREgister = New System.Windows.Forms.PictureBox
        Me.picIagree = New System.Windows.Forms.PictureBox
        Me.picExit = New System.Windows.Forms.PictureBox
        Me.lblTrial = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.picREgister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIagree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnIagree
        '
        Me.btnIagree.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIagree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIagree.ForeColor = System.Drawing.Color.Maroon
        Me.btnIagree.Location = New System.Drawing.Point(321, 11)
        Me.btnIagree.Name = "btnIagree"
        Me.btnIagree.Size = New System.Drawing.Size(75, 23)
        Me.btnIagree.TabIndex = 0
        Me.btnIagree.Text = "I Agree"
        Me.btnIagree.UseVisualStyleBackColor = True
        Me.btnIagree.Visible = False
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(28, 71)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(480, 145)
        Me.lblwarning.TabIndex = 16
        Me.lblwarning.Text = resources.GetString("lblwarning.Text")
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Silver
        Me.lblText.Location = New System.Drawing.Point(342, 309)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(232, 20)
        Me.lblText.TabIndex = 20
        Me.lblText.Text = "a software product company"
        Me.lblText.Visible = False
        '
        'picREgister
        '
        Me.picREgister.BackColor = System.Drawing.Color.Transparent
        Me.picREgister.Location = New System.Drawing.Point(270, 240)
        Me.picREgister.Name = "picREgister"
        Me.picREgister.Size = New System.Drawing.Size(136, 28)
        Me.picREgister.TabIndex = 21
        Me.picREgister.TabStop = False
        '
        'picIagree
        '
        Me.picIagree.BackColor = System.Drawing.Color.Transparent
        Me.picIagree.Location = New System.Drawing.Point(418, 240)
        Me.picIagree.Name = "picIagree"
        Me.picIagree.Size = New System.Drawing.Size(91, 28)
        Me.picIagree.TabIndex = 18
        Me.picIagree.TabStop = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(485, 4)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(23, 22)
        Me.picExit.TabIndex = 17
        Me.picExit.TabStop = False
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Black
        Me.lblTrial.Location = New System.Drawing.Point(28, 36)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(195, 14)
        Me.lblTrial.TabIndex = 31
        Me.lblTrial.Text = "Trial Version"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(342, 297)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 14)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Example Software Ltd"
        Me.Label2.Visible = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(512, 322)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.picREgister)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.picIagree)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lblwarning)
        Me.Controls.Add(Me.btnIagree)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picREgister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIagree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnIagree As System.Windows.Forms.Button
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents picIagree As System.Windows.Forms.PictureBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents picREgister As System.Windows.Forms.PictureBox
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
