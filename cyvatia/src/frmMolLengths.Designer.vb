<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMolLengths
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMolLengths))
        Me.txtMolLength = New System.Windows.Forms.TextBox
        Me.lblMolLength = New System.Windows.Forms.Label
        Me.txtQuan = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblPerMetre = New System.Windows.Forms.Label
        Me.gbtCost = New GradedButton.GradedButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.gbtClose = New GradedButton.GradedButton
        Me.gbtReset = New GradedButton.GradedButton
        Me.gbtSupp = New GradedButton.GradedButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMolLength
        '
        Me.txtMolLength.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMolLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMolLength.Location = New System.Drawing.Point(144, 23)
        Me.txtMolLength.MaxLength = 10
        Me.txtMolLength.Name = "txtMolLength"
        Me.txtMolLength.Size = New System.Drawing.Size(77, 24)
        Me.txtMolLength.TabIndex = 0
        '
        'lblMolLength
        '
        Me.lblMolLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolLength.ForeColor = System.Drawing.Color.Navy
        Me.lblMolLength.Location = New System.Drawing.Point(21, 23)
        Me.lblMolLength.Name = "lblMolLength"
        Me.lblMolLength.Size = New System.Drawing.Size(108, 24)
        Me.lblMolLength.TabIndex = 1
        Me.lblMolLength.Text = "Moulding Code"
        Me.lblMolLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQuan
        '
        Me.txtQuan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuan.Location = New System.Drawing.Point(18, 32)
        Me.txtQuan.Name = "txtQuan"
        Me.txtQuan.Size = New System.Drawing.Size(48, 26)
        Me.txtQuan.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Metres"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(72, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "@"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.PowderBlue
        Me.GroupBox1.Controls.Add(Me.lblPerMetre)
        Me.GroupBox1.Controls.Add(Me.gbtCost)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtTotal)
        Me.GroupBox1.Controls.Add(Me.txtQuan)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(21, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 136)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'lblPerMetre
        '
        Me.lblPerMetre.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerMetre.ForeColor = System.Drawing.Color.Black
        Me.lblPerMetre.Location = New System.Drawing.Point(93, 29)
        Me.lblPerMetre.Name = "lblPerMetre"
        Me.lblPerMetre.Size = New System.Drawing.Size(101, 29)
        Me.lblPerMetre.TabIndex = 13
        Me.lblPerMetre.Text = " /Mt."
        Me.lblPerMetre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbtCost
        '
        Me.gbtCost.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCost.ForeColor = System.Drawing.Color.Black
        Me.gbtCost.Location = New System.Drawing.Point(18, 89)
        Me.gbtCost.Name = "gbtCost"
        Me.gbtCost.Size = New System.Drawing.Size(55, 30)
        Me.gbtCost.TabIndex = 12
        Me.gbtCost.Text = "Cost"
        Me.gbtCost.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(99, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Total"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.White
        Me.txtTotal.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotal.Location = New System.Drawing.Point(96, 87)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(80, 32)
        Me.txtTotal.TabIndex = 9
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbtClose
        '
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(142, 214)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(72, 24)
        Me.gbtClose.TabIndex = 11
        Me.gbtClose.Text = "Close"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'gbtReset
        '
        Me.gbtReset.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtReset.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtReset.Location = New System.Drawing.Point(29, 214)
        Me.gbtReset.Name = "gbtReset"
        Me.gbtReset.Size = New System.Drawing.Size(72, 24)
        Me.gbtReset.TabIndex = 12
        Me.gbtReset.Text = "Reset"
        Me.gbtReset.UseVisualStyleBackColor = True
        '
        'gbtSupp
        '
        Me.gbtSupp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSupp.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSupp.Location = New System.Drawing.Point(123, 25)
        Me.gbtSupp.Name = "gbtSupp"
        Me.gbtSupp.Size = New System.Drawing.Size(16, 24)
        Me.gbtSupp.TabIndex = 13
        Me.gbtSupp.Text = "S"
        Me.gbtSupp.UseVisualStyleBackColor = True
        '
        'frmMolLengths
        '
        Me.AcceptButton = Me.gbtCost
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtClose
        Me.ClientSize = New System.Drawing.Size(273, 282)
        Me.Controls.Add(Me.gbtSupp)
        Me.Controls.Add(Me.gbtReset)
        Me.Controls.Add(Me.gbtClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtMolLength)
        Me.Controls.Add(Me.lblMolLength)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMolLengths"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Moulding Length cost"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMolLength As System.Windows.Forms.TextBox
    Friend WithEvents lblMolLength As System.Windows.Forms.Label
    Friend WithEvents txtQuan As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbtCost As GradedButton.GradedButton
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents gbtReset As GradedButton.GradedButton
    Friend WithEvents lblPerMetre As System.Windows.Forms.Label
    Friend WithEvents gbtSupp As GradedButton.GradedButton
End Class
