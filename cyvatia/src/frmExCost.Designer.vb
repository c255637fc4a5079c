<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExCost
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
    Friend WithEvents txtExCost As System.Windows.Forms.TextBox
    Friend WithEvents lblExCost As System.Windows.Forms.Label
    Friend WithEvents chkTax As System.Windows.Forms.CheckBox
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents nudTimes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExCost))
        Me.txtExCost = New System.Windows.Forms.TextBox()
        Me.lblExCost = New System.Windows.Forms.Label()
        Me.chkTax = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbtOk = New GradedButton.GradedButton()
        Me.gbtCancel = New GradedButton.GradedButton()
        Me.nudTimes = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.nudTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtExCost
        '
        Me.txtExCost.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExCost.Location = New System.Drawing.Point(58, 86)
        Me.txtExCost.MaxLength = 6
        Me.txtExCost.Name = "txtExCost"
        Me.txtExCost.Size = New System.Drawing.Size(96, 30)
        Me.txtExCost.TabIndex = 0
        Me.txtExCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExCost
        '
        Me.lblExCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExCost.Location = New System.Drawing.Point(35, 31)
        Me.lblExCost.Name = "lblExCost"
        Me.lblExCost.Size = New System.Drawing.Size(138, 37)
        Me.lblExCost.TabIndex = 1
        Me.lblExCost.Text = "Enter the extra cost (£.p)"
        Me.lblExCost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkTax
        '
        Me.chkTax.Location = New System.Drawing.Point(14, 24)
        Me.chkTax.Name = "chkTax"
        Me.chkTax.Size = New System.Drawing.Size(101, 19)
        Me.chkTax.TabIndex = 4
        Me.chkTax.Text = "inc. VAT"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(121, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 36)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "(net price shown on Main Form)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(218, 304)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(67, 37)
        Me.gbtOk.TabIndex = 6
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(38, 310)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(66, 28)
        Me.gbtCancel.TabIndex = 7
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'nudTimes
        '
        Me.nudTimes.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTimes.Location = New System.Drawing.Point(232, 86)
        Me.nudTimes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimes.Name = "nudTimes"
        Me.nudTimes.Size = New System.Drawing.Size(53, 27)
        Me.nudTimes.TabIndex = 8
        Me.nudTimes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTimes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(215, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Multiplied by"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkTax)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(37, 137)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(261, 67)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'txtReason
        '
        Me.txtReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason.Location = New System.Drawing.Point(85, 237)
        Me.txtReason.MaxLength = 15
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(164, 27)
        Me.txtReason.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Extra cost description"
        '
        'frmExCost
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(334, 369)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudTimes)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.lblExCost)
        Me.Controls.Add(Me.txtExCost)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExCost"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Extra Cost"
        CType(Me.nudTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
