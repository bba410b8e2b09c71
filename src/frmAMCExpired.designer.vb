Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAMCExpired
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnIAgree As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnIAgree = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.tmAMC = New System.Windows.Forms.Timer(Me.components)
        Me.btnRegister = New System.Windows.Forms.Button
        Me.lblText = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnIAgree
        '
        Me.btnIAgree.Enabled = False
        Me.btnIAgree.Location = New System.Drawing.Point(400, 247)
        Me.btnIAgree.Name = "btnIAgree"
        Me.btnIAgree.Size = New System.Drawing.Size(86, 23)
        Me.btnIAgree.TabIndex = 0
        Me.btnIAgree.Text = "I Agree"
        Me.btnIAgree.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblTitle.Location = New System.Drawing.Point(14, 22)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(472, 20)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "AMC Expired"
        '
        'tmAMC
        '
        Me.tmAMC.Interval = 1000
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(308, 247)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(86, 23)
        Me.btnRegister.TabIndex = 11
        Me.btnRegister.Text = "Update Now"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(14, 56)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(472, 188)
        Me.lblText.TabIndex = 12
        Me.lblText.Text = "AMC Expired"
        '
        'frmAMCExpired
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(508, 292)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnIAgree)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(520, 420)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAMCExpired"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Warning !!"
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents tmAMC As System.Windows.Forms.Timer
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents lblText As System.Windows.Forms.Label
End Class
