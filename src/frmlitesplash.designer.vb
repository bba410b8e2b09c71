<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlitesplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlitesplash))
        Me.lblwarning = New System.Windows.Forms.Label
        Me.lblTrial = New System.Windows.Forms.Label
        Me.Btniagree = New System.Windows.Forms.Button
        Me.picIagree = New System.Windows.Forms.PictureBox
        Me.picTimeTrackersplash = New System.Windows.Forms.PictureBox
        Me.picspinsosplash = New System.Windows.Forms.PictureBox
        Me.picExitsplash = New System.Windows.Forms.PictureBox
        Me.btnvideo = New System.Windows.Forms.Button
        Me.btnAgreeNew = New System.Windows.Forms.Button
        Me.lblYear = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.picIagree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeTrackersplash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinsosplash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExitsplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(67, 113)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(451, 145)
        Me.lblwarning.TabIndex = 35
        Me.lblwarning.Text = resources.GetString("lblwarning.Text")
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTrial.Location = New System.Drawing.Point(12, 59)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(502, 18)
        Me.lblTrial.TabIndex = 34
        Me.lblTrial.Text = "TimeTracker 2015 Lite Edition – Free Employee Timesheet Software"
        Me.lblTrial.Visible = False
        '
        'Btniagree
        '
        Me.Btniagree.Location = New System.Drawing.Point(532, 266)
        Me.Btniagree.Name = "Btniagree"
        Me.Btniagree.Size = New System.Drawing.Size(75, 23)
        Me.Btniagree.TabIndex = 36
        Me.Btniagree.Text = "I Agree"
        Me.Btniagree.UseVisualStyleBackColor = True
        '
        'picIagree
        '
        Me.picIagree.BackColor = System.Drawing.Color.Transparent
        Me.picIagree.Location = New System.Drawing.Point(267, 6)
        Me.picIagree.Name = "picIagree"
        Me.picIagree.Size = New System.Drawing.Size(83, 29)
        Me.picIagree.TabIndex = 37
        Me.picIagree.TabStop = False
        Me.picIagree.Visible = False
        '
        'picTimeTrackersplash
        '
        Me.picTimeTrackersplash.BackColor = System.Drawing.Color.Transparent
        Me.picTimeTrackersplash.Location = New System.Drawing.Point(17, 11)
        Me.picTimeTrackersplash.Name = "picTimeTrackersplash"
        Me.picTimeTrackersplash.Size = New System.Drawing.Size(194, 36)
        Me.picTimeTrackersplash.TabIndex = 40
        Me.picTimeTrackersplash.TabStop = False
        '
        'picspinsosplash
        '
        Me.picspinsosplash.BackColor = System.Drawing.Color.Transparent
        Me.picspinsosplash.Location = New System.Drawing.Point(367, 23)
        Me.picspinsosplash.Name = "picspinsosplash"
        Me.picspinsosplash.Size = New System.Drawing.Size(80, 24)
        Me.picspinsosplash.TabIndex = 39
        Me.picspinsosplash.TabStop = False
        '
        'picExitsplash
        '
        Me.picExitsplash.BackColor = System.Drawing.Color.Transparent
        Me.picExitsplash.Location = New System.Drawing.Point(356, 12)
        Me.picExitsplash.Name = "picExitsplash"
        Me.picExitsplash.Size = New System.Drawing.Size(21, 22)
        Me.picExitsplash.TabIndex = 38
        Me.picExitsplash.TabStop = False
        Me.picExitsplash.Visible = False
        '
        'btnvideo
        '
        Me.btnvideo.BackColor = System.Drawing.Color.Gray
        Me.btnvideo.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnvideo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.btnvideo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnvideo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnvideo.ForeColor = System.Drawing.Color.White
        Me.btnvideo.Location = New System.Drawing.Point(17, 283)
        Me.btnvideo.Name = "btnvideo"
        Me.btnvideo.Size = New System.Drawing.Size(135, 28)
        Me.btnvideo.TabIndex = 0
        Me.btnvideo.Text = "Watch video"
        Me.btnvideo.UseVisualStyleBackColor = False
        '
        'btnAgreeNew
        '
        Me.btnAgreeNew.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnAgreeNew.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnAgreeNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgreeNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgreeNew.ForeColor = System.Drawing.Color.White
        Me.btnAgreeNew.Location = New System.Drawing.Point(398, 283)
        Me.btnAgreeNew.Name = "btnAgreeNew"
        Me.btnAgreeNew.Size = New System.Drawing.Size(83, 28)
        Me.btnAgreeNew.TabIndex = 1
        Me.btnAgreeNew.Text = "I Agree"
        Me.btnAgreeNew.UseVisualStyleBackColor = False
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblYear.Font = New System.Drawing.Font("Script MT Bold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.lblYear.Location = New System.Drawing.Point(252, 34)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(98, 25)
        Me.lblYear.TabIndex = 47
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
        Me.btnClose.Location = New System.Drawing.Point(471, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(28, 31)
        Me.btnClose.TabIndex = 59
        Me.btnClose.Text = "X"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmlitesplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.I_Agree
        Me.ClientSize = New System.Drawing.Size(514, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.btnAgreeNew)
        Me.Controls.Add(Me.btnvideo)
        Me.Controls.Add(Me.picTimeTrackersplash)
        Me.Controls.Add(Me.picspinsosplash)
        Me.Controls.Add(Me.picExitsplash)
        Me.Controls.Add(Me.picIagree)
        Me.Controls.Add(Me.Btniagree)
        Me.Controls.Add(Me.lblwarning)
        Me.Controls.Add(Me.lblTrial)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmlitesplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TimeTracker Lite"
        CType(Me.picIagree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeTrackersplash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinsosplash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExitsplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents Btniagree As System.Windows.Forms.Button
    Friend WithEvents picIagree As System.Windows.Forms.PictureBox
    Friend WithEvents picTimeTrackersplash As System.Windows.Forms.PictureBox
    Friend WithEvents picspinsosplash As System.Windows.Forms.PictureBox
    Friend WithEvents picExitsplash As System.Windows.Forms.PictureBox
    Friend WithEvents btnvideo As System.Windows.Forms.Button
    Friend WithEvents btnAgreeNew As System.Windows.Forms.Button
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
