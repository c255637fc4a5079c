<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMounts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMounts))
        Me.grpButtons = New System.Windows.Forms.GroupBox
        Me.gbtAdd = New GradedButton.GradedButton
        Me.gbtEdit = New GradedButton.GradedButton
        Me.gbtDelete = New GradedButton.GradedButton
        Me.grpMount = New System.Windows.Forms.GroupBox
        Me.grpRGB = New System.Windows.Forms.GroupBox
        Me.gbtCol = New GradedButton.GradedButton
        Me.txtRGB3 = New System.Windows.Forms.TextBox
        Me.txtRGB2 = New System.Windows.Forms.TextBox
        Me.txtRGB1 = New System.Windows.Forms.TextBox
        Me.txtId = New System.Windows.Forms.TextBox
        Me.txtSupp = New System.Windows.Forms.TextBox
        Me.txtSuppNum = New System.Windows.Forms.TextBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.pbMountCol = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.clgMount = New System.Windows.Forms.ColorDialog
        Me.gbtClose = New GradedButton.GradedButton
        Me.gbtSave = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.grpButtons.SuspendLayout()
        Me.grpMount.SuspendLayout()
        Me.grpRGB.SuspendLayout()
        CType(Me.pbMountCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpButtons
        '
        Me.grpButtons.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.grpButtons.Controls.Add(Me.gbtAdd)
        Me.grpButtons.Controls.Add(Me.gbtEdit)
        Me.grpButtons.Controls.Add(Me.gbtDelete)
        Me.grpButtons.Location = New System.Drawing.Point(222, 25)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(80, 130)
        Me.grpButtons.TabIndex = 9
        Me.grpButtons.TabStop = False
        Me.grpButtons.Tag = "1"
        '
        'gbtAdd
        '
        Me.gbtAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtAdd.ForeColor = System.Drawing.Color.Black
        Me.gbtAdd.Location = New System.Drawing.Point(8, 17)
        Me.gbtAdd.Name = "gbtAdd"
        Me.gbtAdd.Size = New System.Drawing.Size(64, 24)
        Me.gbtAdd.TabIndex = 10
        Me.gbtAdd.Text = "Add"
        Me.gbtAdd.UseVisualStyleBackColor = True
        '
        'gbtEdit
        '
        Me.gbtEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtEdit.ForeColor = System.Drawing.Color.Black
        Me.gbtEdit.Location = New System.Drawing.Point(8, 53)
        Me.gbtEdit.Name = "gbtEdit"
        Me.gbtEdit.Size = New System.Drawing.Size(64, 24)
        Me.gbtEdit.TabIndex = 9
        Me.gbtEdit.Text = "Edit"
        Me.gbtEdit.UseVisualStyleBackColor = True
        '
        'gbtDelete
        '
        Me.gbtDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDelete.ForeColor = System.Drawing.Color.Black
        Me.gbtDelete.Location = New System.Drawing.Point(8, 91)
        Me.gbtDelete.Name = "gbtDelete"
        Me.gbtDelete.Size = New System.Drawing.Size(64, 24)
        Me.gbtDelete.TabIndex = 8
        Me.gbtDelete.Text = "Delete"
        Me.gbtDelete.UseVisualStyleBackColor = True
        '
        'grpMount
        '
        Me.grpMount.Controls.Add(Me.grpRGB)
        Me.grpMount.Controls.Add(Me.txtId)
        Me.grpMount.Controls.Add(Me.txtSupp)
        Me.grpMount.Controls.Add(Me.txtSuppNum)
        Me.grpMount.Controls.Add(Me.txtType)
        Me.grpMount.Controls.Add(Me.pbMountCol)
        Me.grpMount.Controls.Add(Me.Label4)
        Me.grpMount.Controls.Add(Me.Label3)
        Me.grpMount.Controls.Add(Me.Label2)
        Me.grpMount.Controls.Add(Me.Label1)
        Me.grpMount.Location = New System.Drawing.Point(16, 18)
        Me.grpMount.Name = "grpMount"
        Me.grpMount.Size = New System.Drawing.Size(189, 318)
        Me.grpMount.TabIndex = 0
        Me.grpMount.TabStop = False
        Me.grpMount.Tag = "1"
        '
        'grpRGB
        '
        Me.grpRGB.Controls.Add(Me.gbtCol)
        Me.grpRGB.Controls.Add(Me.txtRGB3)
        Me.grpRGB.Controls.Add(Me.txtRGB2)
        Me.grpRGB.Controls.Add(Me.txtRGB1)
        Me.grpRGB.Location = New System.Drawing.Point(9, 194)
        Me.grpRGB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpRGB.Name = "grpRGB"
        Me.grpRGB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpRGB.Size = New System.Drawing.Size(167, 64)
        Me.grpRGB.TabIndex = 8
        Me.grpRGB.TabStop = False
        Me.grpRGB.Text = "Set RGB"
        '
        'gbtCol
        '
        Me.gbtCol.Enabled = False
        Me.gbtCol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCol.ForeColor = System.Drawing.Color.Black
        Me.gbtCol.Location = New System.Drawing.Point(118, 42)
        Me.gbtCol.Name = "gbtCol"
        Me.gbtCol.Size = New System.Drawing.Size(32, 16)
        Me.gbtCol.TabIndex = 10
        Me.gbtCol.Text = "Set"
        Me.gbtCol.UseVisualStyleBackColor = True
        '
        'txtRGB3
        '
        Me.txtRGB3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRGB3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRGB3.Location = New System.Drawing.Point(118, 18)
        Me.txtRGB3.MaxLength = 20
        Me.txtRGB3.Name = "txtRGB3"
        Me.txtRGB3.Size = New System.Drawing.Size(33, 20)
        Me.txtRGB3.TabIndex = 4
        Me.txtRGB3.Tag = "2"
        '
        'txtRGB2
        '
        Me.txtRGB2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRGB2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRGB2.Location = New System.Drawing.Point(70, 18)
        Me.txtRGB2.MaxLength = 20
        Me.txtRGB2.Name = "txtRGB2"
        Me.txtRGB2.Size = New System.Drawing.Size(33, 20)
        Me.txtRGB2.TabIndex = 3
        Me.txtRGB2.Tag = "2"
        '
        'txtRGB1
        '
        Me.txtRGB1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRGB1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRGB1.Location = New System.Drawing.Point(26, 18)
        Me.txtRGB1.MaxLength = 20
        Me.txtRGB1.Name = "txtRGB1"
        Me.txtRGB1.Size = New System.Drawing.Size(33, 20)
        Me.txtRGB1.TabIndex = 2
        Me.txtRGB1.Tag = "2"
        '
        'txtId
        '
        Me.txtId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId.Location = New System.Drawing.Point(24, 32)
        Me.txtId.MaxLength = 20
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(144, 21)
        Me.txtId.TabIndex = 0
        Me.txtId.Tag = "2"
        '
        'txtSupp
        '
        Me.txtSupp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupp.Location = New System.Drawing.Point(23, 77)
        Me.txtSupp.MaxLength = 20
        Me.txtSupp.Name = "txtSupp"
        Me.txtSupp.Size = New System.Drawing.Size(144, 20)
        Me.txtSupp.TabIndex = 1
        Me.txtSupp.Tag = "2"
        '
        'txtSuppNum
        '
        Me.txtSuppNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSuppNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuppNum.Location = New System.Drawing.Point(24, 126)
        Me.txtSuppNum.MaxLength = 20
        Me.txtSuppNum.Name = "txtSuppNum"
        Me.txtSuppNum.Size = New System.Drawing.Size(144, 20)
        Me.txtSuppNum.TabIndex = 2
        Me.txtSuppNum.Tag = "2"
        '
        'txtType
        '
        Me.txtType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.Location = New System.Drawing.Point(24, 168)
        Me.txtType.MaxLength = 10
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(144, 20)
        Me.txtType.TabIndex = 3
        Me.txtType.Tag = "2"
        '
        'pbMountCol
        '
        Me.pbMountCol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbMountCol.Location = New System.Drawing.Point(24, 271)
        Me.pbMountCol.Name = "pbMountCol"
        Me.pbMountCol.Size = New System.Drawing.Size(144, 28)
        Me.pbMountCol.TabIndex = 9
        Me.pbMountCol.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Type"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Supplier Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Supplier"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Mount ID"
        '
        'clgMount
        '
        Me.clgMount.AnyColor = True
        Me.clgMount.Color = System.Drawing.Color.LightBlue
        Me.clgMount.FullOpen = True
        Me.clgMount.SolidColorOnly = True
        '
        'gbtClose
        '
        Me.gbtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtClose.Location = New System.Drawing.Point(230, 287)
        Me.gbtClose.Name = "gbtClose"
        Me.gbtClose.Size = New System.Drawing.Size(64, 30)
        Me.gbtClose.TabIndex = 13
        Me.gbtClose.Text = "Close"
        Me.gbtClose.UseVisualStyleBackColor = True
        '
        'gbtSave
        '
        Me.gbtSave.Enabled = False
        Me.gbtSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtSave.Location = New System.Drawing.Point(230, 230)
        Me.gbtSave.Name = "gbtSave"
        Me.gbtSave.Size = New System.Drawing.Size(64, 32)
        Me.gbtSave.TabIndex = 14
        Me.gbtSave.Text = "Save"
        Me.gbtSave.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.Enabled = False
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(230, 186)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(64, 24)
        Me.gbtCancel.TabIndex = 15
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'frmMounts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.gbtClose
        Me.ClientSize = New System.Drawing.Size(314, 355)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtSave)
        Me.Controls.Add(Me.gbtClose)
        Me.Controls.Add(Me.grpMount)
        Me.Controls.Add(Me.grpButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMounts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Mounts"
        Me.grpButtons.ResumeLayout(False)
        Me.grpMount.ResumeLayout(False)
        Me.grpMount.PerformLayout()
        Me.grpRGB.ResumeLayout(False)
        Me.grpRGB.PerformLayout()
        CType(Me.pbMountCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents grpMount As System.Windows.Forms.GroupBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtSuppNum As System.Windows.Forms.TextBox
    Friend WithEvents txtSupp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clgMount As System.Windows.Forms.ColorDialog
    Friend WithEvents pbMountCol As System.Windows.Forms.PictureBox
    Friend WithEvents gbtClose As GradedButton.GradedButton
    Friend WithEvents gbtSave As GradedButton.GradedButton
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents gbtDelete As GradedButton.GradedButton
    Friend WithEvents gbtEdit As GradedButton.GradedButton
    Friend WithEvents gbtAdd As GradedButton.GradedButton
    Friend WithEvents gbtCol As GradedButton.GradedButton
    Friend WithEvents grpRGB As System.Windows.Forms.GroupBox
    Friend WithEvents txtRGB3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRGB2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRGB1 As System.Windows.Forms.TextBox
End Class
