<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.lblExpDate = New System.Windows.Forms.Label
        Me.lblStartNum = New System.Windows.Forms.Label
        Me.lblNum = New System.Windows.Forms.Label
        Me.txtVendorNum = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gbtEnable = New GradedButton.GradedButton
        Me.txtAdmin = New System.Windows.Forms.TextBox
        Me.grpChooseProg = New System.Windows.Forms.GroupBox
        Me.gbtContinue = New GradedButton.GradedButton
        Me.rdoPremier = New System.Windows.Forms.RadioButton
        Me.rdoBasic = New System.Windows.Forms.RadioButton
        Me.gbtQuit = New GradedButton.GradedButton
        Me.GroupBox1.SuspendLayout()
        Me.grpChooseProg.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblExpDate
        '
        Me.lblExpDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpDate.Location = New System.Drawing.Point(12, 28)
        Me.lblExpDate.Name = "lblExpDate"
        Me.lblExpDate.Size = New System.Drawing.Size(326, 37)
        Me.lblExpDate.TabIndex = 4
        Me.lblExpDate.Tag = "1"
        Me.lblExpDate.Text = "exp date"
        Me.lblExpDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStartNum
        '
        Me.lblStartNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartNum.Location = New System.Drawing.Point(31, 111)
        Me.lblStartNum.Name = "lblStartNum"
        Me.lblStartNum.Size = New System.Drawing.Size(288, 46)
        Me.lblStartNum.TabIndex = 2
        Me.lblStartNum.Tag = "1"
        Me.lblStartNum.Text = "start num"
        Me.lblStartNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNum
        '
        Me.lblNum.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNum.Location = New System.Drawing.Point(26, 157)
        Me.lblNum.Name = "lblNum"
        Me.lblNum.Size = New System.Drawing.Size(298, 37)
        Me.lblNum.TabIndex = 3
        Me.lblNum.Tag = "1"
        Me.lblNum.Text = "Start Num"
        Me.lblNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVendorNum
        '
        Me.txtVendorNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendorNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorNum.Location = New System.Drawing.Point(10, 28)
        Me.txtVendorNum.MaxLength = 13
        Me.txtVendorNum.Name = "txtVendorNum"
        Me.txtVendorNum.Size = New System.Drawing.Size(153, 30)
        Me.txtVendorNum.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Location = New System.Drawing.Point(29, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(278, 2)
        Me.Label1.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gbtEnable)
        Me.GroupBox1.Controls.Add(Me.txtAdmin)
        Me.GroupBox1.Controls.Add(Me.txtVendorNum)
        Me.GroupBox1.Location = New System.Drawing.Point(179, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 133)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter enabling code"
        '
        'gbtEnable
        '
        Me.gbtEnable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtEnable.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtEnable.Location = New System.Drawing.Point(38, 65)
        Me.gbtEnable.Name = "gbtEnable"
        Me.gbtEnable.Size = New System.Drawing.Size(96, 27)
        Me.gbtEnable.TabIndex = 11
        Me.gbtEnable.Text = "Enable"
        Me.gbtEnable.UseVisualStyleBackColor = True
        '
        'txtAdmin
        '
        Me.txtAdmin.Location = New System.Drawing.Point(25, 99)
        Me.txtAdmin.Name = "txtAdmin"
        Me.txtAdmin.Size = New System.Drawing.Size(124, 22)
        Me.txtAdmin.TabIndex = 6
        Me.txtAdmin.Visible = False
        '
        'grpChooseProg
        '
        Me.grpChooseProg.Controls.Add(Me.gbtContinue)
        Me.grpChooseProg.Controls.Add(Me.rdoPremier)
        Me.grpChooseProg.Controls.Add(Me.rdoBasic)
        Me.grpChooseProg.Location = New System.Drawing.Point(14, 211)
        Me.grpChooseProg.Name = "grpChooseProg"
        Me.grpChooseProg.Size = New System.Drawing.Size(149, 167)
        Me.grpChooseProg.TabIndex = 9
        Me.grpChooseProg.TabStop = False
        Me.grpChooseProg.Text = "Click continue for 30 day trial"
        '
        'gbtContinue
        '
        Me.gbtContinue.Enabled = False
        Me.gbtContinue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtContinue.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtContinue.Location = New System.Drawing.Point(26, 119)
        Me.gbtContinue.Name = "gbtContinue"
        Me.gbtContinue.Size = New System.Drawing.Size(96, 28)
        Me.gbtContinue.TabIndex = 11
        Me.gbtContinue.Text = "Continue"
        Me.gbtContinue.UseVisualStyleBackColor = True
        '
        'rdoPremier
        '
        Me.rdoPremier.Checked = True
        Me.rdoPremier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPremier.Location = New System.Drawing.Point(17, 65)
        Me.rdoPremier.Name = "rdoPremier"
        Me.rdoPremier.Size = New System.Drawing.Size(123, 18)
        Me.rdoPremier.TabIndex = 1
        Me.rdoPremier.TabStop = True
        Me.rdoPremier.Text = "Professional"
        '
        'rdoBasic
        '
        Me.rdoBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoBasic.Location = New System.Drawing.Point(26, 36)
        Me.rdoBasic.Name = "rdoBasic"
        Me.rdoBasic.Size = New System.Drawing.Size(96, 18)
        Me.rdoBasic.TabIndex = 0
        Me.rdoBasic.Text = "Basic"
        Me.rdoBasic.Visible = False
        '
        'gbtQuit
        '
        Me.gbtQuit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtQuit.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtQuit.Location = New System.Drawing.Point(217, 366)
        Me.gbtQuit.Name = "gbtQuit"
        Me.gbtQuit.Size = New System.Drawing.Size(96, 27)
        Me.gbtQuit.TabIndex = 10
        Me.gbtQuit.Text = "Quit"
        Me.gbtQuit.UseVisualStyleBackColor = True
        '
        'frmStart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.ClientSize = New System.Drawing.Size(364, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbtQuit)
        Me.Controls.Add(Me.grpChooseProg)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNum)
        Me.Controls.Add(Me.lblStartNum)
        Me.Controls.Add(Me.lblExpDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmStart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "1"
        Me.Text = " 30 Day Trial"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpChooseProg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblExpDate As System.Windows.Forms.Label
    Friend WithEvents lblStartNum As System.Windows.Forms.Label
    Friend WithEvents lblNum As System.Windows.Forms.Label
    Friend WithEvents txtVendorNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpChooseProg As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBasic As System.Windows.Forms.RadioButton
    Friend WithEvents txtAdmin As System.Windows.Forms.TextBox
    Friend WithEvents gbtQuit As GradedButton.GradedButton
    Friend WithEvents gbtEnable As GradedButton.GradedButton
    Friend WithEvents gbtContinue As GradedButton.GradedButton
    Friend WithEvents rdoPremier As System.Windows.Forms.RadioButton
End Class
