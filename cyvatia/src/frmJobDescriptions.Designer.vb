<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobDescriptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobDescriptions))
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMountDesc = New System.Windows.Forms.TextBox
        Me.txtJobNotes = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpMt = New System.Windows.Forms.GroupBox
        Me.gbtMt = New GradedButton.GradedButton
        Me.lstMts = New System.Windows.Forms.ListView
        Me.gbtOk = New GradedButton.GradedButton
        Me.gbtCancel = New GradedButton.GradedButton
        Me.grpStat = New System.Windows.Forms.GroupBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.lblExCost = New System.Windows.Forms.Label
        Me.grpMt.SuspendLayout()
        Me.grpStat.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescription
        '
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.Color.Navy
        Me.txtDescription.Location = New System.Drawing.Point(19, 32)
        Me.txtDescription.MaxLength = 30
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(349, 26)
        Me.txtDescription.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 19)
        Me.Label1.TabIndex = 7
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Description"
        '
        'txtMountDesc
        '
        Me.txtMountDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMountDesc.ForeColor = System.Drawing.Color.Navy
        Me.txtMountDesc.Location = New System.Drawing.Point(7, 22)
        Me.txtMountDesc.MaxLength = 49
        Me.txtMountDesc.Name = "txtMountDesc"
        Me.txtMountDesc.Size = New System.Drawing.Size(211, 26)
        Me.txtMountDesc.TabIndex = 0
        '
        'txtJobNotes
        '
        Me.txtJobNotes.AcceptsReturn = True
        Me.txtJobNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNotes.ForeColor = System.Drawing.Color.Navy
        Me.txtJobNotes.Location = New System.Drawing.Point(19, 163)
        Me.txtJobNotes.MaxLength = 200
        Me.txtJobNotes.Multiline = True
        Me.txtJobNotes.Name = "txtJobNotes"
        Me.txtJobNotes.Size = New System.Drawing.Size(349, 107)
        Me.txtJobNotes.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Tag = "1"
        Me.Label3.Text = "Notes"
        '
        'grpMt
        '
        Me.grpMt.Controls.Add(Me.gbtMt)
        Me.grpMt.Controls.Add(Me.txtMountDesc)
        Me.grpMt.ForeColor = System.Drawing.Color.Black
        Me.grpMt.Location = New System.Drawing.Point(19, 65)
        Me.grpMt.Name = "grpMt"
        Me.grpMt.Size = New System.Drawing.Size(265, 60)
        Me.grpMt.TabIndex = 1
        Me.grpMt.TabStop = False
        Me.grpMt.Text = "Mount Colour(s)"
        '
        'gbtMt
        '
        Me.gbtMt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtMt.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtMt.Location = New System.Drawing.Point(232, 24)
        Me.gbtMt.Name = "gbtMt"
        Me.gbtMt.Size = New System.Drawing.Size(27, 23)
        Me.gbtMt.TabIndex = 1
        Me.gbtMt.Text = "..."
        Me.gbtMt.UseVisualStyleBackColor = True
        '
        'lstMts
        '
        Me.lstMts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMts.FullRowSelect = True
        Me.lstMts.GridLines = True
        Me.lstMts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstMts.Location = New System.Drawing.Point(19, 118)
        Me.lstMts.MultiSelect = False
        Me.lstMts.Name = "lstMts"
        Me.lstMts.ShowGroups = False
        Me.lstMts.Size = New System.Drawing.Size(219, 206)
        Me.lstMts.TabIndex = 1
        Me.lstMts.TabStop = False
        Me.lstMts.UseCompatibleStateImageBehavior = False
        Me.lstMts.View = System.Windows.Forms.View.Details
        Me.lstMts.Visible = False
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(292, 82)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(76, 28)
        Me.gbtOk.TabIndex = 13
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(292, 128)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(76, 28)
        Me.gbtCancel.TabIndex = 14
        Me.gbtCancel.Text = "Cancel"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'grpStat
        '
        Me.grpStat.Controls.Add(Me.txtLocation)
        Me.grpStat.Location = New System.Drawing.Point(29, 315)
        Me.grpStat.Name = "grpStat"
        Me.grpStat.Size = New System.Drawing.Size(346, 56)
        Me.grpStat.TabIndex = 21
        Me.grpStat.TabStop = False
        Me.grpStat.Text = "Location(s)"
        '
        'txtLocation
        '
        Me.txtLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.Location = New System.Drawing.Point(48, 23)
        Me.txtLocation.MaxLength = 15
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(207, 27)
        Me.txtLocation.TabIndex = 0
        '
        'lblExCost
        '
        Me.lblExCost.AutoSize = True
        Me.lblExCost.Location = New System.Drawing.Point(23, 285)
        Me.lblExCost.Name = "lblExCost"
        Me.lblExCost.Size = New System.Drawing.Size(0, 17)
        Me.lblExCost.TabIndex = 22
        '
        'frmJobDescriptions
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(411, 398)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstMts)
        Me.Controls.Add(Me.lblExCost)
        Me.Controls.Add(Me.grpStat)
        Me.Controls.Add(Me.gbtCancel)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.txtJobNotes)
        Me.Controls.Add(Me.grpMt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmJobDescriptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "1"
        Me.Text = "Job Descriptions"
        Me.grpMt.ResumeLayout(False)
        Me.grpMt.PerformLayout()
        Me.grpStat.ResumeLayout(False)
        Me.grpStat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMountDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtJobNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpMt As System.Windows.Forms.GroupBox
    Friend WithEvents lstMts As System.Windows.Forms.ListView
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents gbtMt As GradedButton.GradedButton
    Friend WithEvents grpStat As System.Windows.Forms.GroupBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lblExCost As System.Windows.Forms.Label
    Friend WithEvents gbtCancel As GradedButton.GradedButton
End Class
