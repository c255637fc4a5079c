<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMergeCust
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
        Me.lstCustList = New System.Windows.Forms.ListBox()
        Me.gbtOk = New GradedButton.GradedButton()
        Me.gbtCancel = New GradedButton.GradedButton()
        Me.txtMergeName = New System.Windows.Forms.TextBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblFirstCust = New System.Windows.Forms.Label()
        Me.lblOk = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstCustList
        '
        Me.lstCustList.BackColor = System.Drawing.Color.Khaki
        Me.lstCustList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCustList.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstCustList.FormattingEnabled = True
        Me.lstCustList.ItemHeight = 17
        Me.lstCustList.Location = New System.Drawing.Point(50, 110)
        Me.lstCustList.Name = "lstCustList"
        Me.lstCustList.Size = New System.Drawing.Size(239, 174)
        Me.lstCustList.TabIndex = 14
        Me.lstCustList.Visible = False
        '
        'gbtOk
        '
        Me.gbtOk.Enabled = False
        Me.gbtOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(211, 290)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(91, 35)
        Me.gbtOk.TabIndex = 15
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(50, 290)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(91, 35)
        Me.gbtCancel.TabIndex = 16
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'txtMergeName
        '
        Me.txtMergeName.BackColor = System.Drawing.Color.Yellow
        Me.txtMergeName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMergeName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMergeName.ForeColor = System.Drawing.Color.Black
        Me.txtMergeName.Location = New System.Drawing.Point(50, 79)
        Me.txtMergeName.Name = "txtMergeName"
        Me.txtMergeName.Size = New System.Drawing.Size(239, 25)
        Me.txtMergeName.TabIndex = 17
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblInfo.Location = New System.Drawing.Point(47, 47)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(51, 17)
        Me.lblInfo.TabIndex = 18
        Me.lblInfo.Text = "Label1"
        '
        'lblFirstCust
        '
        Me.lblFirstCust.AutoSize = True
        Me.lblFirstCust.Location = New System.Drawing.Point(47, 19)
        Me.lblFirstCust.Name = "lblFirstCust"
        Me.lblFirstCust.Size = New System.Drawing.Size(0, 17)
        Me.lblFirstCust.TabIndex = 19
        '
        'lblOk
        '
        Me.lblOk.AutoEllipsis = True
        Me.lblOk.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblOk.Location = New System.Drawing.Point(47, 125)
        Me.lblOk.Name = "lblOk"
        Me.lblOk.Size = New System.Drawing.Size(242, 141)
        Me.lblOk.TabIndex = 20
        Me.lblOk.Text = "Label1"
        Me.lblOk.Visible = False
        '
        'frmMergeCust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 364)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblOk)
        Me.Controls.Add(Me.lblFirstCust)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtMergeName)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.lstCustList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmMergeCust"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Merge Customers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstCustList As System.Windows.Forms.ListBox
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents txtMergeName As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblFirstCust As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
End Class
