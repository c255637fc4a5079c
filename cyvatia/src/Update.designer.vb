<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Update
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

    Friend WithEvents grpSupplier As System.Windows.Forms.GroupBox
    Friend WithEvents btnLanderix As System.Windows.Forms.Button
    Friend WithEvents btnFrinton As System.Windows.Forms.Button
    Friend WithEvents grpOpt As System.Windows.Forms.GroupBox
    Friend WithEvents rdoUp As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblComp As System.Windows.Forms.Label
    Friend WithEvents TTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents chkAddVat As System.Windows.Forms.CheckBox
    Friend WithEvents gbtOk As GradedButton.GradedButton
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents gbtNext As GradedButton.GradedButton
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents llLanderix As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents lblDel As System.Windows.Forms.Label
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents lblAdded As System.Windows.Forms.Label
    Friend WithEvents cboOther As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpSupplier = New System.Windows.Forms.GroupBox
        Me.cboOther = New System.Windows.Forms.ComboBox
        Me.lblPrompt = New System.Windows.Forms.Label
        Me.btnFrinton = New System.Windows.Forms.Button
        Me.btnLanderix = New System.Windows.Forms.Button
        Me.grpOpt = New System.Windows.Forms.GroupBox
        Me.chkAddVat = New System.Windows.Forms.CheckBox
        Me.rdoAll = New System.Windows.Forms.RadioButton
        Me.rdoUp = New System.Windows.Forms.RadioButton
        Me.lblComp = New System.Windows.Forms.Label
        Me.TTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblDate = New System.Windows.Forms.Label
        Me.gbtOk = New GradedButton.GradedButton
        Me.grpInfo = New System.Windows.Forms.GroupBox
        Me.llLanderix = New System.Windows.Forms.LinkLabel
        Me.gbtNext = New GradedButton.GradedButton
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.lblUpdated = New System.Windows.Forms.Label
        Me.lblDel = New System.Windows.Forms.Label
        Me.lblDisc = New System.Windows.Forms.Label
        Me.lblAdded = New System.Windows.Forms.Label
        Me.grpSupplier.SuspendLayout()
        Me.grpOpt.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSupplier
        '
        Me.grpSupplier.Controls.Add(Me.cboOther)
        Me.grpSupplier.Controls.Add(Me.lblPrompt)
        Me.grpSupplier.Controls.Add(Me.btnFrinton)
        Me.grpSupplier.Controls.Add(Me.btnLanderix)
        Me.grpSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSupplier.Location = New System.Drawing.Point(276, 26)
        Me.grpSupplier.Name = "grpSupplier"
        Me.grpSupplier.Size = New System.Drawing.Size(112, 197)
        Me.grpSupplier.TabIndex = 0
        Me.grpSupplier.TabStop = False
        Me.grpSupplier.Text = "Supplier"
        '
        'cboOther
        '
        Me.cboOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOther.FormattingEnabled = True
        Me.cboOther.Location = New System.Drawing.Point(10, 144)
        Me.cboOther.Name = "cboOther"
        Me.cboOther.Size = New System.Drawing.Size(94, 24)
        Me.cboOther.TabIndex = 32
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.Location = New System.Drawing.Point(17, 171)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(82, 17)
        Me.lblPrompt.TabIndex = 31
        Me.lblPrompt.Text = "(mouldings)"
        Me.lblPrompt.Visible = False
        '
        'btnFrinton
        '
        Me.btnFrinton.BackColor = System.Drawing.Color.Khaki
        Me.btnFrinton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFrinton.Image = My.Resources.Resources.Fentelorlogo2
        Me.btnFrinton.Location = New System.Drawing.Point(33, 89)
        Me.btnFrinton.Name = "btnFrinton"
        Me.btnFrinton.Size = New System.Drawing.Size(46, 49)
        Me.btnFrinton.TabIndex = 24
        Me.btnFrinton.UseVisualStyleBackColor = False
        Me.btnFrinton.Visible = False
        '
        'btnLanderix
        '
        Me.btnLanderix.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnLanderix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLanderix.Image = My.Resources.Resources.landerix_logo2
        Me.btnLanderix.Location = New System.Drawing.Point(33, 43)
        Me.btnLanderix.Name = "btnLanderix"
        Me.btnLanderix.Size = New System.Drawing.Size(46, 49)
        Me.btnLanderix.TabIndex = 21
        Me.btnLanderix.UseVisualStyleBackColor = False
        '
        'grpOpt
        '
        Me.grpOpt.Controls.Add(Me.chkAddVat)
        Me.grpOpt.Controls.Add(Me.rdoAll)
        Me.grpOpt.Controls.Add(Me.rdoUp)
        Me.grpOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOpt.Location = New System.Drawing.Point(407, 26)
        Me.grpOpt.Name = "grpOpt"
        Me.grpOpt.Size = New System.Drawing.Size(168, 146)
        Me.grpOpt.TabIndex = 24
        Me.grpOpt.TabStop = False
        Me.grpOpt.Text = "Options"
        '
        'chkAddVat
        '
        Me.chkAddVat.AutoSize = True
        Me.chkAddVat.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddVat.Location = New System.Drawing.Point(19, 111)
        Me.chkAddVat.Name = "chkAddVat"
        Me.chkAddVat.Size = New System.Drawing.Size(112, 19)
        Me.chkAddVat.TabIndex = 30
        Me.chkAddVat.Text = "Add VAT to cost"
        Me.chkAddVat.UseVisualStyleBackColor = True
        '
        'rdoAll
        '
        Me.rdoAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAll.Location = New System.Drawing.Point(19, 62)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(137, 39)
        Me.rdoAll.TabIndex = 1
        Me.rdoAll.Text = "Update + Add new records"
        '
        'rdoUp
        '
        Me.rdoUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoUp.Location = New System.Drawing.Point(19, 23)
        Me.rdoUp.Name = "rdoUp"
        Me.rdoUp.Size = New System.Drawing.Size(137, 39)
        Me.rdoUp.TabIndex = 0
        Me.rdoUp.Text = "Update existing records"
        '
        'lblComp
        '
        Me.lblComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComp.Location = New System.Drawing.Point(283, 239)
        Me.lblComp.Name = "lblComp"
        Me.lblComp.Size = New System.Drawing.Size(280, 50)
        Me.lblComp.TabIndex = 27
        Me.lblComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(286, 341)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(289, 12)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 28
        '
        'OpenFileDialog1
        '
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(351, 289)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(187, 40)
        Me.lblDate.TabIndex = 29
        '
        'gbtOk
        '
        Me.gbtOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtOk.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtOk.Location = New System.Drawing.Point(429, 193)
        Me.gbtOk.Name = "gbtOk"
        Me.gbtOk.Size = New System.Drawing.Size(77, 30)
        Me.gbtOk.TabIndex = 30
        Me.gbtOk.Text = "OK"
        Me.gbtOk.UseVisualStyleBackColor = True
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.llLanderix)
        Me.grpInfo.Controls.Add(Me.gbtNext)
        Me.grpInfo.Controls.Add(Me.txtInfo)
        Me.grpInfo.Location = New System.Drawing.Point(12, 26)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(243, 335)
        Me.grpInfo.TabIndex = 32
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Instructions"
        '
        'llLanderix
        '
        Me.llLanderix.AutoSize = True
        Me.llLanderix.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llLanderix.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llLanderix.Location = New System.Drawing.Point(49, 261)
        Me.llLanderix.Name = "llLanderix"
        Me.llLanderix.Size = New System.Drawing.Size(147, 17)
        Me.llLanderix.TabIndex = 34
        Me.llLanderix.TabStop = True
        Me.llLanderix.Text = "Go to Landerix website"
        '
        'gbtNext
        '
        Me.gbtNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbtNext.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbtNext.Location = New System.Drawing.Point(85, 294)
        Me.gbtNext.Name = "gbtNext"
        Me.gbtNext.Size = New System.Drawing.Size(75, 30)
        Me.gbtNext.TabIndex = 33
        Me.gbtNext.Text = "Next ..."
        Me.gbtNext.UseVisualStyleBackColor = True
        '
        'txtInfo
        '
        Me.txtInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(19, 32)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(206, 215)
        Me.txtInfo.TabIndex = 0
        '
        'lblUpdated
        '
        Me.lblUpdated.AutoSize = True
        Me.lblUpdated.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdated.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblUpdated.Location = New System.Drawing.Point(293, 374)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(74, 17)
        Me.lblUpdated.TabIndex = 33
        Me.lblUpdated.Text = "Updated 0"
        '
        'lblDel
        '
        Me.lblDel.AutoSize = True
        Me.lblDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDel.ForeColor = System.Drawing.Color.DarkRed
        Me.lblDel.Location = New System.Drawing.Point(389, 374)
        Me.lblDel.Name = "lblDel"
        Me.lblDel.Size = New System.Drawing.Size(69, 17)
        Me.lblDel.TabIndex = 34
        Me.lblDel.Text = "Deleted 0"
        '
        'lblDisc
        '
        Me.lblDisc.AutoSize = True
        Me.lblDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDisc.Location = New System.Drawing.Point(473, 374)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(102, 17)
        Me.lblDisc.TabIndex = 35
        Me.lblDisc.Text = "Discontinued 0"
        '
        'lblAdded
        '
        Me.lblAdded.AutoSize = True
        Me.lblAdded.Enabled = False
        Me.lblAdded.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdded.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAdded.Location = New System.Drawing.Point(213, 374)
        Me.lblAdded.Name = "lblAdded"
        Me.lblAdded.Size = New System.Drawing.Size(61, 17)
        Me.lblAdded.TabIndex = 36
        Me.lblAdded.Text = "Added 0"
        '
        'Update
        '
        Me.AcceptButton = Me.gbtOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.lblAdded)
        Me.Controls.Add(Me.lblDisc)
        Me.Controls.Add(Me.lblDel)
        Me.Controls.Add(Me.lblUpdated)
        Me.Controls.Add(Me.grpInfo)
        Me.Controls.Add(Me.gbtOk)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.lblComp)
        Me.Controls.Add(Me.grpOpt)
        Me.Controls.Add(Me.grpSupplier)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Mouldings from Excel file"
        Me.grpSupplier.ResumeLayout(False)
        Me.grpSupplier.PerformLayout()
        Me.grpOpt.ResumeLayout(False)
        Me.grpOpt.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
