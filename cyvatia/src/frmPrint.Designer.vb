<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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

    Friend WithEvents nudPrint As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWT As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpInv As System.Windows.Forms.GroupBox
    Friend WithEvents grpWT As System.Windows.Forms.GroupBox
    Friend WithEvents grpCopies As System.Windows.Forms.GroupBox
    Friend WithEvents gbtPrevInv As GradedButton.GradedButton
    Friend WithEvents gbtPrevWt As GradedButton.GradedButton
    Friend WithEvents gbtPrint As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents chkSaveToFile As System.Windows.Forms.CheckBox
    Friend WithEvents lblInvInfo As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.nudPrint = New System.Windows.Forms.NumericUpDown
        Me.nudWT = New System.Windows.Forms.NumericUpDown
        Me.grpInv = New System.Windows.Forms.GroupBox
        Me.gbtPrevInv = New GradedButton.GradedButton
        Me.grpWT = New System.Windows.Forms.GroupBox
        Me.gbtPrevWt = New GradedButton.GradedButton
        Me.grpCopies = New System.Windows.Forms.GroupBox
        Me.lblInvInfo = New System.Windows.Forms.Label
        Me.gbtPrint = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.chkSaveToFile = New System.Windows.Forms.CheckBox
        CType(Me.nudPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInv.SuspendLayout()
        Me.grpWT.SuspendLayout()
        Me.grpCopies.SuspendLayout()
        Me.SuspendLayout()
        '
        'nudPrint
        '
        Me.nudPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudPrint.Location = New System.Drawing.Point(20, 38)
        Me.nudPrint.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudPrint.Name = "nudPrint"
        Me.nudPrint.Size = New System.Drawing.Size(48, 26)
        Me.nudPrint.TabIndex = 2
        Me.nudPrint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPrint.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudWT
        '
        Me.nudWT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudWT.Location = New System.Drawing.Point(23, 38)
        Me.nudWT.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudWT.Name = "nudWT"
        Me.nudWT.Size = New System.Drawing.Size(48, 26)
        Me.nudWT.TabIndex = 0
        Me.nudWT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'grpInv
        '
        Me.grpInv.Controls.Add(Me.gbtPrevInv)
        Me.grpInv.Controls.Add(Me.nudPrint)
        Me.grpInv.Location = New System.Drawing.Point(10, 21)
        Me.grpInv.Name = "grpInv"
        Me.grpInv.Size = New System.Drawing.Size(86, 117)
        Me.grpInv.TabIndex = 8
        Me.grpInv.TabStop = False
        Me.grpInv.Text = "Invoice"
        '
        'gbtPrevInv
        '
        Me.gbtPrevInv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtPrevInv.ForeColor = System.Drawing.Color.Black
        Me.gbtPrevInv.Location = New System.Drawing.Point(10, 75)
        Me.gbtPrevInv.Name = "gbtPrevInv"
        Me.gbtPrevInv.Size = New System.Drawing.Size(67, 28)
        Me.gbtPrevInv.TabIndex = 3
        Me.gbtPrevInv.Text = "Preview"
        Me.gbtPrevInv.UseVisualStyleBackColor = True
        '
        'grpWT
        '
        Me.grpWT.Controls.Add(Me.gbtPrevWt)
        Me.grpWT.Controls.Add(Me.nudWT)
        Me.grpWT.Location = New System.Drawing.Point(106, 21)
        Me.grpWT.Name = "grpWT"
        Me.grpWT.Size = New System.Drawing.Size(96, 117)
        Me.grpWT.TabIndex = 3
        Me.grpWT.TabStop = False
        Me.grpWT.Text = "Work Ticket"
        '
        'gbtPrevWt
        '
        Me.gbtPrevWt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtPrevWt.ForeColor = System.Drawing.Color.Black
        Me.gbtPrevWt.Location = New System.Drawing.Point(14, 75)
        Me.gbtPrevWt.Name = "gbtPrevWt"
        Me.gbtPrevWt.Size = New System.Drawing.Size(68, 28)
        Me.gbtPrevWt.TabIndex = 4
        Me.gbtPrevWt.Text = "Preview"
        Me.gbtPrevWt.UseVisualStyleBackColor = True
        '
        'grpCopies
        '
        Me.grpCopies.Controls.Add(Me.grpWT)
        Me.grpCopies.Controls.Add(Me.grpInv)
        Me.grpCopies.Location = New System.Drawing.Point(10, 92)
        Me.grpCopies.Name = "grpCopies"
        Me.grpCopies.Size = New System.Drawing.Size(211, 157)
        Me.grpCopies.TabIndex = 9
        Me.grpCopies.TabStop = False
        Me.grpCopies.Text = "Copies"
        '
        'lblInvInfo
        '
        Me.lblInvInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvInfo.Location = New System.Drawing.Point(20, 10)
        Me.lblInvInfo.Name = "lblInvInfo"
        Me.lblInvInfo.Size = New System.Drawing.Size(321, 65)
        Me.lblInvInfo.TabIndex = 10
        '
        'gbtPrint
        '
        Me.gbtPrint.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtPrint.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtPrint.Location = New System.Drawing.Point(240, 188)
        Me.gbtPrint.Name = "gbtPrint"
        Me.gbtPrint.Size = New System.Drawing.Size(77, 37)
        Me.gbtPrint.TabIndex = 11
        Me.gbtPrint.Text = "Print"
        Me.gbtPrint.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(240, 138)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(77, 29)
        Me.gbtCancel.TabIndex = 12
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'chkSaveToFile
        '
        Me.chkSaveToFile.AutoSize = True
        Me.chkSaveToFile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveToFile.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkSaveToFile.Location = New System.Drawing.Point(241, 102)
        Me.chkSaveToFile.Name = "chkSaveToFile"
        Me.chkSaveToFile.Size = New System.Drawing.Size(130, 20)
        Me.chkSaveToFile.TabIndex = 13
        Me.chkSaveToFile.Text = "Save Inv. as pdf"
        Me.chkSaveToFile.UseVisualStyleBackColor = True
        '
        'frmPrint
        '
        Me.AcceptButton = Me.gbtPrint
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(384, 253)
        Me.Controls.Add(Me.chkSaveToFile)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtPrint)
        Me.Controls.Add(Me.lblInvInfo)
        Me.Controls.Add(Me.grpCopies)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Print Invoice/Work Tickets"
        CType(Me.nudPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInv.ResumeLayout(False)
        Me.grpWT.ResumeLayout(False)
        Me.grpCopies.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
