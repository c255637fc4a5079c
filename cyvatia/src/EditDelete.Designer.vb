<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditDelete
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
        Me.gbtEdit = New GradedButton.GradedButton
        Me.gbtDelete = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblJobNum = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbtEdit
        '
        Me.gbtEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbtEdit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtEdit.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtEdit.Location = New System.Drawing.Point(9, 13)
        Me.gbtEdit.Margin = New System.Windows.Forms.Padding(2)
        Me.gbtEdit.Name = "gbtEdit"
        Me.gbtEdit.Size = New System.Drawing.Size(58, 23)
        Me.gbtEdit.TabIndex = 4
        Me.gbtEdit.Text = "Edit"
        Me.gbtEdit.UseVisualStyleBackColor = True
        '
        'gbtDelete
        '
        Me.gbtDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbtDelete.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDelete.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtDelete.Location = New System.Drawing.Point(75, 13)
        Me.gbtDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.gbtDelete.Name = "gbtDelete"
        Me.gbtDelete.Size = New System.Drawing.Size(58, 23)
        Me.gbtDelete.TabIndex = 5
        Me.gbtDelete.Text = "Delete"
        Me.gbtDelete.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(141, 13)
        Me.gbtCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(58, 23)
        Me.gbtCancel.TabIndex = 0
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.gbtEdit)
        Me.Panel1.Controls.Add(Me.gbtCancel)
        Me.Panel1.Controls.Add(Me.gbtDelete)
        Me.Panel1.Location = New System.Drawing.Point(29, 77)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(214, 52)
        Me.Panel1.TabIndex = 7
        '
        'lblJobNum
        '
        Me.lblJobNum.AutoEllipsis = True
        Me.lblJobNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNum.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblJobNum.Location = New System.Drawing.Point(26, 34)
        Me.lblJobNum.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblJobNum.Name = "lblJobNum"
        Me.lblJobNum.Size = New System.Drawing.Size(217, 32)
        Me.lblJobNum.TabIndex = 8
        Me.lblJobNum.Text = "Job?"
        Me.lblJobNum.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EditDelete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(272, 158)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblJobNum)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditDelete"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Edit/Delete?"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbtEdit As GradedButton.GradedButton
    Friend WithEvents gbtDelete As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblJobNum As System.Windows.Forms.Label
End Class
