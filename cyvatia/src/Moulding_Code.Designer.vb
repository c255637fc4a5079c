<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Moulding_Code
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Moulding_Code))
        Me.lblCodeCost = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCodeCost = New System.Windows.Forms.TextBox
        Me.txtCodeWidth = New System.Windows.Forms.TextBox
        Me.gbtDone = New GradedButton.GradedButton
        Me.lblResult = New System.Windows.Forms.Label
        Me.gbtClear = New GradedButton.GradedButton
        Me.SuspendLayout()
        '
        'lblCodeCost
        '
        Me.lblCodeCost.AutoSize = True
        Me.lblCodeCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCost.Location = New System.Drawing.Point(27, 110)
        Me.lblCodeCost.Name = "lblCodeCost"
        Me.lblCodeCost.Size = New System.Drawing.Size(124, 18)
        Me.lblCodeCost.TabIndex = 1
        Me.lblCodeCost.Text = "Cost/Mtr. (pence)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Moulding Width (mm)"
        '
        'txtCodeCost
        '
        Me.txtCodeCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodeCost.Location = New System.Drawing.Point(179, 104)
        Me.txtCodeCost.MaxLength = 6
        Me.txtCodeCost.Name = "txtCodeCost"
        Me.txtCodeCost.Size = New System.Drawing.Size(57, 28)
        Me.txtCodeCost.TabIndex = 2
        '
        'txtCodeWidth
        '
        Me.txtCodeWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodeWidth.Location = New System.Drawing.Point(179, 38)
        Me.txtCodeWidth.MaxLength = 3
        Me.txtCodeWidth.Name = "txtCodeWidth"
        Me.txtCodeWidth.Size = New System.Drawing.Size(57, 28)
        Me.txtCodeWidth.TabIndex = 1
        '
        'gbtDone
        '
        Me.gbtDone.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtDone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDone.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtDone.Location = New System.Drawing.Point(149, 228)
        Me.gbtDone.Name = "gbtDone"
        Me.gbtDone.Size = New System.Drawing.Size(87, 28)
        Me.gbtDone.TabIndex = 8
        Me.gbtDone.Text = "Done"
        Me.gbtDone.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.ForeColor = System.Drawing.Color.DarkRed
        Me.lblResult.Location = New System.Drawing.Point(30, 150)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(206, 42)
        Me.lblResult.TabIndex = 3
        Me.lblResult.Text = "Click for code"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbtClear
        '
        Me.gbtClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClear.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClear.Location = New System.Drawing.Point(30, 228)
        Me.gbtClear.Name = "gbtClear"
        Me.gbtClear.Size = New System.Drawing.Size(87, 28)
        Me.gbtClear.TabIndex = 9
        Me.gbtClear.Text = "Clear"
        Me.gbtClear.UseVisualStyleBackColor = True
        '
        'Moulding_Code
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.gbtDone
        Me.ClientSize = New System.Drawing.Size(273, 281)
        Me.Controls.Add(Me.gbtClear)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.gbtDone)
        Me.Controls.Add(Me.txtCodeWidth)
        Me.Controls.Add(Me.txtCodeCost)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCodeCost)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Moulding_Code"
        Me.Text = " Get Moulding Code"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodeCost As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodeCost As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeWidth As System.Windows.Forms.TextBox
    Friend WithEvents gbtDone As GradedButton.GradedButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents gbtClear As GradedButton.GradedButton
End Class
