<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuppNum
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
    Friend WithEvents cboSupp As System.Windows.Forms.ComboBox
    Friend WithEvents cboSuppNum As System.Windows.Forms.ComboBox
    Friend WithEvents lblComp As System.Windows.Forms.Label
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuppNum))
        Me.cboSupp = New System.Windows.Forms.ComboBox
        Me.cboSuppNum = New System.Windows.Forms.ComboBox
        Me.lblComp = New System.Windows.Forms.Label
        Me.gbtOk = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.SuspendLayout()
        '
        'cboSupp
        '
        Me.cboSupp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupp.Location = New System.Drawing.Point(43, 37)
        Me.cboSupp.Name = "cboSupp"
        Me.cboSupp.Size = New System.Drawing.Size(192, 26)
        Me.cboSupp.TabIndex = 0
        Me.cboSupp.Text = "Supplier"
        '
        'cboSuppNum
        '
        Me.cboSuppNum.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSuppNum.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSuppNum.Enabled = False
        Me.cboSuppNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSuppNum.Location = New System.Drawing.Point(43, 83)
        Me.cboSuppNum.Name = "cboSuppNum"
        Me.cboSuppNum.Size = New System.Drawing.Size(192, 26)
        Me.cboSuppNum.TabIndex = 1
        Me.cboSuppNum.Text = "Supplier Number"
        '
        'lblComp
        '
        Me.lblComp.Location = New System.Drawing.Point(5, 138)
        Me.lblComp.Name = "lblComp"
        Me.lblComp.Size = New System.Drawing.Size(269, 28)
        Me.lblComp.TabIndex = 2
        Me.lblComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbtOk
        '
        Me.gbtOk.Enabled = False
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(149, 194)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(86, 28)
        Me.gbtOk.TabIndex = 5
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(43, 194)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(87, 28)
        Me.gbtCancel.TabIndex = 6
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'frmSuppNum
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(278, 245)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.lblComp)
        Me.Controls.Add(Me.cboSuppNum)
        Me.Controls.Add(Me.cboSupp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSuppNum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Find moulding ID number"
        Me.ResumeLayout(False)

    End Sub
End Class
