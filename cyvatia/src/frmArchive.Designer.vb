<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchive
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
        Me.components = New System.ComponentModel.Container()
        Me.ttArchive = New System.Windows.Forms.ToolTip(Me.components)
        Me.fbdArchive = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbtCancel = New GradedButton.GradedButton()
        Me.grpMaintain = New System.Windows.Forms.GroupBox()
        Me.gbtMerge = New GradedButton.GradedButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.pgb1 = New System.Windows.Forms.ProgressBar()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbtOrphan = New GradedButton.GradedButton()
        Me.gbtDelWT = New GradedButton.GradedButton()
        Me.grp2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.gbtMark = New GradedButton.GradedButton()
        Me.radMarkCollect = New System.Windows.Forms.RadioButton()
        Me.radMarkComplete = New System.Windows.Forms.RadioButton()
        Me.grp3 = New System.Windows.Forms.GroupBox()
        Me.lblZeroDate = New System.Windows.Forms.Label()
        Me.radZeroMol = New System.Windows.Forms.RadioButton()
        Me.radChangeSupp = New System.Windows.Forms.RadioButton()
        Me.gbtGrp3 = New GradedButton.GradedButton()
        Me.grpSQL = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.gbtSQL = New GradedButton.GradedButton()
        Me.grpMaintain.SuspendLayout()
        Me.grp2.SuspendLayout()
        Me.grp3.SuspendLayout()
        Me.grpSQL.SuspendLayout()
        Me.SuspendLayout()
        '
        'ttArchive
        '
        Me.ttArchive.BackColor = System.Drawing.Color.Khaki
        Me.ttArchive.ForeColor = System.Drawing.Color.Maroon
        Me.ttArchive.IsBalloon = True
        '
        'gbtCancel
        '
        Me.gbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.gbtCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtCancel.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtCancel.Location = New System.Drawing.Point(345, 586)
        Me.gbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.gbtCancel.Name = "gbtCancel"
        Me.gbtCancel.Size = New System.Drawing.Size(89, 39)
        Me.gbtCancel.TabIndex = 7
        Me.gbtCancel.Text = "Close"
        Me.gbtCancel.UseVisualStyleBackColor = True
        '
        'grpMaintain
        '
        Me.grpMaintain.Controls.Add(Me.gbtMerge)
        Me.grpMaintain.Controls.Add(Me.Label12)
        Me.grpMaintain.Controls.Add(Me.lblProgress)
        Me.grpMaintain.Controls.Add(Me.pgb1)
        Me.grpMaintain.Controls.Add(Me.DateTimePicker1)
        Me.grpMaintain.Controls.Add(Me.Label2)
        Me.grpMaintain.Controls.Add(Me.Label3)
        Me.grpMaintain.Controls.Add(Me.gbtOrphan)
        Me.grpMaintain.Controls.Add(Me.gbtDelWT)
        Me.grpMaintain.ForeColor = System.Drawing.Color.Black
        Me.grpMaintain.Location = New System.Drawing.Point(31, 11)
        Me.grpMaintain.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpMaintain.Name = "grpMaintain"
        Me.grpMaintain.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpMaintain.Size = New System.Drawing.Size(403, 244)
        Me.grpMaintain.TabIndex = 13
        Me.grpMaintain.TabStop = False
        Me.grpMaintain.Text = "Maintain Database"
        '
        'gbtMerge
        '
        Me.gbtMerge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtMerge.ForeColor = System.Drawing.Color.Black
        Me.gbtMerge.Location = New System.Drawing.Point(285, 195)
        Me.gbtMerge.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbtMerge.Name = "gbtMerge"
        Me.gbtMerge.Size = New System.Drawing.Size(83, 34)
        Me.gbtMerge.TabIndex = 7
        Me.gbtMerge.Text = "Go..."
        Me.gbtMerge.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(33, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(227, 25)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Merge records of two Customers >"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProgress
        '
        Me.lblProgress.AutoEllipsis = True
        Me.lblProgress.BackColor = System.Drawing.Color.Transparent
        Me.lblProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblProgress.Location = New System.Drawing.Point(10, 169)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(379, 15)
        Me.lblProgress.TabIndex = 14
        '
        'pgb1
        '
        Me.pgb1.Location = New System.Drawing.Point(32, 138)
        Me.pgb1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pgb1.Name = "pgb1"
        Me.pgb1.Size = New System.Drawing.Size(336, 15)
        Me.pgb1.TabIndex = 14
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(36, 54)
        Me.DateTimePicker1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DateTimePicker1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 22)
        Me.DateTimePicker1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Find Orphan records >"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(212, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Delete completed WorkTickets >"
        '
        'gbtOrphan
        '
        Me.gbtOrphan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOrphan.ForeColor = System.Drawing.Color.Black
        Me.gbtOrphan.Location = New System.Drawing.Point(285, 92)
        Me.gbtOrphan.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbtOrphan.Name = "gbtOrphan"
        Me.gbtOrphan.Size = New System.Drawing.Size(83, 34)
        Me.gbtOrphan.TabIndex = 4
        Me.gbtOrphan.Text = "Go"
        Me.gbtOrphan.UseVisualStyleBackColor = True
        '
        'gbtDelWT
        '
        Me.gbtDelWT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtDelWT.ForeColor = System.Drawing.Color.Black
        Me.gbtDelWT.Location = New System.Drawing.Point(285, 41)
        Me.gbtDelWT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbtDelWT.Name = "gbtDelWT"
        Me.gbtDelWT.Size = New System.Drawing.Size(83, 34)
        Me.gbtDelWT.TabIndex = 3
        Me.gbtDelWT.Text = "Go"
        Me.gbtDelWT.UseVisualStyleBackColor = True
        '
        'grp2
        '
        Me.grp2.Controls.Add(Me.Label1)
        Me.grp2.Controls.Add(Me.DateTimePicker2)
        Me.grp2.Controls.Add(Me.gbtMark)
        Me.grp2.Controls.Add(Me.radMarkCollect)
        Me.grp2.Controls.Add(Me.radMarkComplete)
        Me.grp2.Location = New System.Drawing.Point(31, 270)
        Me.grp2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grp2.Name = "grp2"
        Me.grp2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grp2.Size = New System.Drawing.Size(403, 140)
        Me.grp2.TabIndex = 16
        Me.grp2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "all WorkTicket records upto -"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(33, 94)
        Me.DateTimePicker2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DateTimePicker2.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(200, 22)
        Me.DateTimePicker2.TabIndex = 10
        Me.DateTimePicker2.Value = New Date(2013, 4, 7, 0, 0, 0, 0)
        '
        'gbtMark
        '
        Me.gbtMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtMark.ForeColor = System.Drawing.Color.Black
        Me.gbtMark.Location = New System.Drawing.Point(285, 89)
        Me.gbtMark.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbtMark.Name = "gbtMark"
        Me.gbtMark.Size = New System.Drawing.Size(83, 34)
        Me.gbtMark.TabIndex = 5
        Me.gbtMark.Text = "Go"
        Me.gbtMark.UseVisualStyleBackColor = True
        '
        'radMarkCollect
        '
        Me.radMarkCollect.AutoSize = True
        Me.radMarkCollect.Location = New System.Drawing.Point(219, 30)
        Me.radMarkCollect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radMarkCollect.Name = "radMarkCollect"
        Me.radMarkCollect.Size = New System.Drawing.Size(154, 21)
        Me.radMarkCollect.TabIndex = 1
        Me.radMarkCollect.TabStop = True
        Me.radMarkCollect.Text = "Mark as Collected - "
        Me.radMarkCollect.UseVisualStyleBackColor = True
        '
        'radMarkComplete
        '
        Me.radMarkComplete.AutoSize = True
        Me.radMarkComplete.Location = New System.Drawing.Point(24, 30)
        Me.radMarkComplete.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radMarkComplete.Name = "radMarkComplete"
        Me.radMarkComplete.Size = New System.Drawing.Size(188, 21)
        Me.radMarkComplete.TabIndex = 0
        Me.radMarkComplete.TabStop = True
        Me.radMarkComplete.Text = "Mark as Completed,  or - "
        Me.radMarkComplete.UseVisualStyleBackColor = True
        '
        'grp3
        '
        Me.grp3.Controls.Add(Me.lblZeroDate)
        Me.grp3.Controls.Add(Me.radZeroMol)
        Me.grp3.Controls.Add(Me.radChangeSupp)
        Me.grp3.Controls.Add(Me.gbtGrp3)
        Me.grp3.Location = New System.Drawing.Point(31, 419)
        Me.grp3.Name = "grp3"
        Me.grp3.Size = New System.Drawing.Size(403, 114)
        Me.grp3.TabIndex = 17
        Me.grp3.TabStop = False
        '
        'lblZeroDate
        '
        Me.lblZeroDate.AutoSize = True
        Me.lblZeroDate.Font = New System.Drawing.Font("Arial", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZeroDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblZeroDate.Location = New System.Drawing.Point(21, 91)
        Me.lblZeroDate.Name = "lblZeroDate"
        Me.lblZeroDate.Size = New System.Drawing.Size(0, 15)
        Me.lblZeroDate.TabIndex = 9
        '
        'radZeroMol
        '
        Me.radZeroMol.AutoSize = True
        Me.radZeroMol.Location = New System.Drawing.Point(24, 55)
        Me.radZeroMol.Name = "radZeroMol"
        Me.radZeroMol.Size = New System.Drawing.Size(202, 21)
        Me.radZeroMol.TabIndex = 8
        Me.radZeroMol.TabStop = True
        Me.radZeroMol.Text = "Set 'Moulding Used' to zero"
        Me.radZeroMol.UseVisualStyleBackColor = True
        '
        'radChangeSupp
        '
        Me.radChangeSupp.AutoSize = True
        Me.radChangeSupp.Location = New System.Drawing.Point(24, 22)
        Me.radChangeSupp.Name = "radChangeSupp"
        Me.radChangeSupp.Size = New System.Drawing.Size(173, 21)
        Me.radChangeSupp.TabIndex = 7
        Me.radChangeSupp.TabStop = True
        Me.radChangeSupp.Text = "Change Supplier name"
        Me.radChangeSupp.UseVisualStyleBackColor = True
        '
        'gbtGrp3
        '
        Me.gbtGrp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtGrp3.ForeColor = System.Drawing.Color.Black
        Me.gbtGrp3.Location = New System.Drawing.Point(285, 42)
        Me.gbtGrp3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbtGrp3.Name = "gbtGrp3"
        Me.gbtGrp3.Size = New System.Drawing.Size(83, 34)
        Me.gbtGrp3.TabIndex = 6
        Me.gbtGrp3.Text = "Go"
        Me.gbtGrp3.UseVisualStyleBackColor = True
        '
        'grpSQL
        '
        Me.grpSQL.Controls.Add(Me.Label4)
        Me.grpSQL.Controls.Add(Me.txtSQL)
        Me.grpSQL.Controls.Add(Me.gbtSQL)
        Me.grpSQL.Location = New System.Drawing.Point(31, 551)
        Me.grpSQL.Name = "grpSQL"
        Me.grpSQL.Size = New System.Drawing.Size(296, 99)
        Me.grpSQL.TabIndex = 18
        Me.grpSQL.TabStop = False
        Me.grpSQL.Text = "Execute SQL"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(21, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Use with extreme care!"
        '
        'txtSQL
        '
        Me.txtSQL.ForeColor = System.Drawing.Color.Black
        Me.txtSQL.Location = New System.Drawing.Point(10, 23)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(282, 22)
        Me.txtSQL.TabIndex = 8
        '
        'gbtSQL
        '
        Me.gbtSQL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtSQL.ForeColor = System.Drawing.Color.Black
        Me.gbtSQL.Location = New System.Drawing.Point(219, 57)
        Me.gbtSQL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbtSQL.Name = "gbtSQL"
        Me.gbtSQL.Size = New System.Drawing.Size(71, 29)
        Me.gbtSQL.TabIndex = 7
        Me.gbtSQL.Text = "Go"
        Me.gbtSQL.UseVisualStyleBackColor = True
        '
        'frmArchive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.gbtCancel
        Me.ClientSize = New System.Drawing.Size(469, 689)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpSQL)
        Me.Controls.Add(Me.grp3)
        Me.Controls.Add(Me.grp2)
        Me.Controls.Add(Me.grpMaintain)
        Me.Controls.Add(Me.gbtCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmArchive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Database Utilities"
        Me.grpMaintain.ResumeLayout(False)
        Me.grpMaintain.PerformLayout()
        Me.grp2.ResumeLayout(False)
        Me.grp2.PerformLayout()
        Me.grp3.ResumeLayout(False)
        Me.grp3.PerformLayout()
        Me.grpSQL.ResumeLayout(False)
        Me.grpSQL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttArchive As System.Windows.Forms.ToolTip
    Friend WithEvents fbdArchive As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gbtCancel As GradedButton.GradedButton
    Friend WithEvents grpMaintain As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gbtMerge As GradedButton.GradedButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbtOrphan As GradedButton.GradedButton
    Friend WithEvents gbtDelWT As GradedButton.GradedButton
    Friend WithEvents pgb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbtMark As GradedButton.GradedButton
    Friend WithEvents radMarkCollect As System.Windows.Forms.RadioButton
    Friend WithEvents radMarkComplete As System.Windows.Forms.RadioButton
    Friend WithEvents grp3 As System.Windows.Forms.GroupBox
    Friend WithEvents radZeroMol As System.Windows.Forms.RadioButton
    Friend WithEvents radChangeSupp As System.Windows.Forms.RadioButton
    Friend WithEvents gbtGrp3 As GradedButton.GradedButton
    Friend WithEvents lblZeroDate As System.Windows.Forms.Label
    Friend WithEvents grpSQL As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents gbtSQL As GradedButton.GradedButton
End Class
