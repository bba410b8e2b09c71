<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmliteexpiredSplash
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.btncontinue = New System.Windows.Forms.Button()
        Me.ttexpiresplash = New System.Windows.Forms.ToolTip(Me.components)
        Me.picTimeTracker = New System.Windows.Forms.PictureBox()
        Me.picspinso = New System.Windows.Forms.PictureBox()
        Me.picMore = New System.Windows.Forms.PictureBox()
        Me.PicContinue = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.lblwarning = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.btnContinuee = New System.Windows.Forms.Button()
        Me.btnSpinsocom = New System.Windows.Forms.Button()
        CType(Me.picTimeTracker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicContinue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Red
        Me.lblTrial.Location = New System.Drawing.Point(141, 105)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(362, 21)
        Me.lblTrial.TabIndex = 34
        Me.lblTrial.Text = " Your TimeTracker 2015 Lite version has expired."
        '
        'btnexit
        '
        Me.btnexit.Location = New System.Drawing.Point(27, 240)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(75, 23)
        Me.btnexit.TabIndex = 37
        Me.btnexit.Text = "More"
        Me.ttexpiresplash.SetToolTip(Me.btnexit, "To know about licensed edition")
        Me.btnexit.UseVisualStyleBackColor = True
        Me.btnexit.Visible = False
        '
        'btncontinue
        '
        Me.btncontinue.Location = New System.Drawing.Point(535, 266)
        Me.btncontinue.Name = "btncontinue"
        Me.btncontinue.Size = New System.Drawing.Size(75, 23)
        Me.btncontinue.TabIndex = 38
        Me.btncontinue.Text = "Continue"
        Me.btncontinue.UseVisualStyleBackColor = True
        '
        'picTimeTracker
        '
        Me.picTimeTracker.BackColor = System.Drawing.Color.Transparent
        Me.picTimeTracker.Location = New System.Drawing.Point(12, 12)
        Me.picTimeTracker.Name = "picTimeTracker"
        Me.picTimeTracker.Size = New System.Drawing.Size(194, 36)
        Me.picTimeTracker.TabIndex = 40
        Me.picTimeTracker.TabStop = False
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Location = New System.Drawing.Point(400, 12)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(80, 24)
        Me.picspinso.TabIndex = 39
        Me.picspinso.TabStop = False
        '
        'picMore
        '
        Me.picMore.BackColor = System.Drawing.Color.Transparent
        Me.picMore.Location = New System.Drawing.Point(328, 234)
        Me.picMore.Name = "picMore"
        Me.picMore.Size = New System.Drawing.Size(83, 29)
        Me.picMore.TabIndex = 41
        Me.picMore.TabStop = False
        Me.picMore.Visible = False
        '
        'PicContinue
        '
        Me.PicContinue.BackColor = System.Drawing.Color.Transparent
        Me.PicContinue.Location = New System.Drawing.Point(412, 234)
        Me.PicContinue.Name = "PicContinue"
        Me.PicContinue.Size = New System.Drawing.Size(83, 29)
        Me.PicContinue.TabIndex = 42
        Me.PicContinue.TabStop = False
        Me.PicContinue.Visible = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(485, 13)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(21, 22)
        Me.picExit.TabIndex = 43
        Me.picExit.TabStop = False
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(176, 134)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(341, 103)
        Me.lblwarning.TabIndex = 44
        Me.lblwarning.Text = "You can download and install the new version of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Timetracker l" & _
            "ite (Free Edition) from spinsolite.com." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T" & _
            "o purchase the licensed edition of Timetracker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "visit galbetia.com or contact sales@galbetia.com"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblYear.Font = New System.Drawing.Font("Script MT Bold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.lblYear.Location = New System.Drawing.Point(174, 23)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(90, 25)
        Me.lblYear.TabIndex = 46
        Me.lblYear.Text = "Lite 2014"
        Me.lblYear.Visible = False
        '
        'btnContinuee
        '
        Me.btnContinuee.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnContinuee.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnContinuee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinuee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinuee.ForeColor = System.Drawing.Color.White
        Me.btnContinuee.Location = New System.Drawing.Point(393, 280)
        Me.btnContinuee.Name = "btnContinuee"
        Me.btnContinuee.Size = New System.Drawing.Size(102, 28)
        Me.btnContinuee.TabIndex = 50
        Me.btnContinuee.Text = "Continue"
        Me.btnContinuee.UseVisualStyleBackColor = False
        '
        'btnSpinsocom
        '
        Me.btnSpinsocom.BackColor = System.Drawing.Color.Gray
        Me.btnSpinsocom.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSpinsocom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.btnSpinsocom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpinsocom.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpinsocom.ForeColor = System.Drawing.Color.White
        Me.btnSpinsocom.Location = New System.Drawing.Point(27, 280)
        Me.btnSpinsocom.Name = "btnSpinsocom"
        Me.btnSpinsocom.Size = New System.Drawing.Size(113, 28)
        Me.btnSpinsocom.TabIndex = 58
        Me.btnSpinsocom.Text = "Galbetia.com"
        Me.btnSpinsocom.UseVisualStyleBackColor = False
        '
        'frmliteexpiredSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.Expired
        Me.ClientSize = New System.Drawing.Size(514, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSpinsocom)
        Me.Controls.Add(Me.btnContinuee)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblwarning)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.PicContinue)
        Me.Controls.Add(Me.picMore)
        Me.Controls.Add(Me.picTimeTracker)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.btncontinue)
        Me.Controls.Add(Me.btnexit)
        Me.Controls.Add(Me.lblTrial)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmliteexpiredSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TimeTracker Lite Expired"
        CType(Me.picTimeTracker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicContinue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents btncontinue As System.Windows.Forms.Button
    Friend WithEvents ttexpiresplash As System.Windows.Forms.ToolTip
    Friend WithEvents picTimeTracker As System.Windows.Forms.PictureBox
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents picMore As System.Windows.Forms.PictureBox
    Friend WithEvents PicContinue As System.Windows.Forms.PictureBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents btnContinuee As System.Windows.Forms.Button
    Friend WithEvents btnSpinsocom As System.Windows.Forms.Button
End Class
