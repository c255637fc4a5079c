<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEMail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEMail))
        Me.txtEAddress = New System.Windows.Forms.TextBox
        Me.gbtClose = New GradedButton.GradedButton
        Me.lblEMail = New System.Windows.Forms.Label
        Me.cboCustomers = New System.Windows.Forms.ComboBox
        Me.gbtCancel = New GradedButton.GradedButton
        Me.SuspendLayout()
        '
        'txtEAddress
        '
        Me.txtEAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEAddress.Location = New System.Drawing.Point(26, 49)
        Me.txtEAddress.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtEAddress.Name = "txtEAddress"
        Me.txtEAddress.Size = New System.Drawing.Size(238, 21)
        Me.txtEAddress.TabIndex = 0
        '
        'gbtClose
        '
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(205, 165)
        Me.gbtClose.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(58, 24)
        Me.gbtClose.TabIndex = 2
        Me.gbtClose.Text = "OK"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'lblEMail
        '
        Me.lblEMail.AutoSize = True
        Me.lblEMail.Location = New System.Drawing.Point(9, 20)
        Me.lblEMail.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(39, 13)
        Me.lblEMail.TabIndex = 10
        Me.lblEMail.Text = "Label1"
        '
        'cboCustomers
        '
        Me.cboCustomers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustomers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCustomers.FormattingEnabled = True
        Me.cboCustomers.Location = New System.Drawing.Point(26, 85)
        Me.cboCustomers.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cboCustomers.Name = "cboCustomers"
        Me.cboCustomers.Size = New System.Drawing.Size(237, 23)
        Me.cboCustomers.TabIndex = 1
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(33, 165)
        Me.gbtCancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(58, 24)
        Me.gbtCancel.TabIndex = 4
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'frmEMail
        '
        Me.AcceptButton = Me.gbtClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(290, 207)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.cboCustomers)
        Me.Controls.Add(Me.lblEMail)
        Me.Controls.Add(Me.gbtClose)
        Me.Controls.Add(Me.txtEAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.Name = "frmEMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " EMail Address"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEAddress As System.Windows.Forms.TextBox
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents lblEMail As System.Windows.Forms.Label
    Friend WithEvents cboCustomers As System.Windows.Forms.ComboBox
    Friend WithEvents gbtCancel As GradedButton.GradedButton
End Class
