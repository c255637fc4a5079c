<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuestMol
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtGWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtGCost As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtGMolCancel As GradedButton.GradedButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkSpecOrder As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtGWidth = New System.Windows.Forms.TextBox()
        Me.txtGCost = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbtOk = New GradedButton.GradedButton()
        Me.gbtGMolCancel = New GradedButton.GradedButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkSpecOrder = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtGWidth
        '
        Me.txtGWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGWidth.Location = New System.Drawing.Point(134, 46)
        Me.txtGWidth.Name = "txtGWidth"
        Me.txtGWidth.Size = New System.Drawing.Size(58, 30)
        Me.txtGWidth.TabIndex = 0
        '
        'txtGCost
        '
        Me.txtGCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCost.Location = New System.Drawing.Point(134, 102)
        Me.txtGCost.Name = "txtGCost"
        Me.txtGCost.Size = New System.Drawing.Size(58, 30)
        Me.txtGCost.TabIndex = 1
        Me.txtGCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(29, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 27)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Width (mm.)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(29, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 27)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Price/metre (£.p)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(246, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Enter the width && cost of guest moulding"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(134, 177)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(68, 36)
        Me.gbtOk.TabIndex = 7
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtGMolCancel
        '
        Me.gbtGMolCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtGMolCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtGMolCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtGMolCancel.Location = New System.Drawing.Point(32, 177)
        Me.gbtGMolCancel.Name = "gbtGMolCancel"
        Me.gbtGMolCancel.Size = New System.Drawing.Size(68, 36)
        Me.gbtGMolCancel.TabIndex = 8
        Me.gbtGMolCancel.Text = "Cancel"
        Me.gbtGMolCancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(14, 226)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(225, 23)
        Me.Label4.TabIndex = 9
        '
        'chkSpecOrder
        '
        Me.chkSpecOrder.AutoSize = True
        Me.chkSpecOrder.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpecOrder.ForeColor = System.Drawing.Color.DarkRed
        Me.chkSpecOrder.Location = New System.Drawing.Point(40, 142)
        Me.chkSpecOrder.Name = "chkSpecOrder"
        Me.chkSpecOrder.Size = New System.Drawing.Size(165, 21)
        Me.chkSpecOrder.TabIndex = 10
        Me.chkSpecOrder.Text = "Special Order charge"
        Me.chkSpecOrder.UseVisualStyleBackColor = True
        '
        'GuestMol
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.gbtGMolCancel
        Me.ClientSize = New System.Drawing.Size(217, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkSpecOrder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.gbtGMolCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtGCost)
        Me.Controls.Add(Me.txtGWidth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "GuestMol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " GuestMoulding"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
